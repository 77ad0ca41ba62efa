' Reads and writes vendor data through the shared DBHelper: banking price and vendor file
' extracts, issuance lists, store types and other WIC program reference tables, wholesaler and
' food distribution item removal, returned check bundles, and report lists. Most methods build a
' Filters list, pass a mapping and a collection to DBHelper.Search, Save or Delete, and return
' that collection or object. Writes that touch several tables wrap their steps in a DBHelper
' transaction, commit at the end, and roll back and rethrow on any exception. Every method ends
' with the same Finally step, which closes the shared connection only when no transaction is open,
' so a caller's open transaction spans several of these calls.
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common
Imports WIC.FoodInstruments
Imports WIC.LocalCache
Imports System.Data.SqlClient

Partial Public Class VendorManager
    Inherits BusinessManagerBase

#Region "BankingChanges"
    ''' <summary>
    ''' Builds the result in two passes into one collection. First a mapped search loads price rows
    ''' already in effect on or before today. Then raw SQL appends rows from the history table, one
    ''' per food instrument type and peer group at its latest PriceCYM, but only for pairs whose row
    ''' in the price table has an effective date later than today. The second pass is the only one
    ''' that fills the collection by hand.
    ''' </summary>
    Public Function GetBankingPriceInfo() As PeerGroupFoodInstrumentPriceItems
        Try
            Dim _dataSet As DataSet
            Dim _filters As Filters
            Dim _peerGroupFoodPriceItems As PeerGroupFoodInstrumentPriceItems
            Dim _sql As String
            Dim _EffectiveDate As String
            Dim _peerGroupFoodPriceItem As PeerGroupFoodInstrumentPriceItem
            Dim _row As DataRow

            Try


                Dim _effectiveDateTime As DateTime

                ' Adding 8 hours to midnight never changes the calendar day. Only the date part
                ' survives, written as yyyy-MM-ddT00:00:00, which the server reads the same under any date setting.
                _effectiveDateTime = Today.AddHours(8)


                ' The hour added above is dropped here, because the format keeps only year, month
                ' and day and appends a literal midnight time.
                _EffectiveDate = _effectiveDateTime.ToString("yyyy-MM-dd'T00:00:00'", System.Globalization.CultureInfo.InvariantCulture)

                _peerGroupFoodPriceItems = New PeerGroupFoodInstrumentPriceItems
                _filters = New Filters()
                ' The date is passed as a string and compared on the server, which is why the
                ' fixed yyyy-MM-dd form is built above.
                _filters.Add(New Filter("EffectivePriceDate", OperatorType.LessThanOrEqual, _EffectiveDate))
                'Vendor Reset- On Aug 21st, at Statewide pricing mode, only peergroup 0 peer group passing to print 
                If BusinessRules.IsUseStateWidePricing() Then

                    _filters.Add(New Filter("PeerGroup", OperatorType.Equal, "0"))

                End If

                DBHelper.Search(Mapping.PeerGroupFoodInstrumentPriceItemMapping.GetMappings, _peerGroupFoodPriceItems, _filters)
                ' When the search leaves the collection as Nothing, the date for the SQL below
                ' moves back one day, because Today minus 8 hours falls at 16:00 on the previous
                ' calendar day.
                If _peerGroupFoodPriceItems Is Nothing Then
                    _effectiveDateTime = Today.AddHours(-8)
                    _EffectiveDate = _effectiveDateTime.ToString("yyyy-MM-dd'T00:00:00'", System.Globalization.CultureInfo.InvariantCulture)
                End If
                ' The date string is built only from Today in the fixed format above and is placed
                ' twice: as the EffectivePriceDate column and as the lower bound in the join. The
                ' correlated subquery keeps history rows whose PriceCYM equals the largest one for
                ' the same type and peer group, so two rows sharing that maximum are both
                ' returned.
                _sql = "select Hist1.FOODINSTRUMENTTYPE, Hist1.PEERGROUP, Hist1.AvgPrice, Hist1.Price, Hist1.CreateUserID, Hist1.CreateDtTm, Hist1.ModifyUserID, Hist1.ModifyDtTm, '" & _EffectiveDate & "' as EffectivePriceDate from PEERGROUPFOODINSTTYPEPRICEHIST Hist1 join PEERGROUPFOODINSTTYPEPRICE Price on Hist1.FOODINSTRUMENTTYPE = Price.FOODINSTRUMENTTYPE and Hist1.PEERGROUP = Price.PEERGROUP and Price.EffectivePriceDate > '" & _EffectiveDate & "' where Hist1.PriceCYM = (Select Max(PriceCYM) From PEERGROUPFOODINSTTYPEPRICEHIST Hist2 Where Hist1.FOODINSTRUMENTTYPE = Hist2.FOODINSTRUMENTTYPE and Hist1.PEERGROUP = hist2.PEERGROUP)"
                _dataSet = DBHelper.ExecuteDataSet(_sql)

                ' When the query returns no table or no rows, the caller receives only what the
                ' first search loaded.
                If _dataSet.Tables.Count > 0 AndAlso _dataSet.Tables(0).Rows.Count > 0 Then
                    For Each _row In _dataSet.Tables(0).Rows
                        _peerGroupFoodPriceItem = New PeerGroupFoodInstrumentPriceItem
                        ' These assignments convert each column value implicitly; a DBNull in any
                        ' of the four columns raises an exception that reaches the caller. Of the
                        ' selected columns, only these four are read.
                        _peerGroupFoodPriceItem.FoodInstrumentTypeCode = _row("FOODINSTRUMENTTYPE")
                        _peerGroupFoodPriceItem.PeerGroupCode = _row("PeerGroup")
                        _peerGroupFoodPriceItem.AveragePrice = _row("AvgPrice")
                        _peerGroupFoodPriceItem.MaxPrice = _row("Price")
                        _peerGroupFoodPriceItems.Add(_peerGroupFoodPriceItem)
                    Next
                End If
                GetBankingPriceInfo = _peerGroupFoodPriceItems
            Catch ex As Exception
                Throw ex
            End Try
        Finally

            ' The connection is closed only outside a transaction. Inside one, the caller that
            ' began it keeps the connection open until it commits or rolls back, and the same test
            ' appears at the end of every method below.
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If

        End Try


    End Function
    Public Function GetBankingVendorFileItems() As BankingVendorFileItems
        Try
            Dim _bankingVendorFileItems As BankingVendorFileItems
            Dim _filters As Filters
            _bankingVendorFileItems = New BankingVendorFileItems
            _filters = New Filters


            ' Only vendors whose VendorId starts with "P" are included in the banking vendor file.
            _filters.Add(New Filter("VendorId", OperatorType.StartsWith, "P"))
            DBHelper.Search(Mapping.BankingVendorFileItemMapping.GetMappings, _bankingVendorFileItems, _filters)
            GetBankingVendorFileItems = DirectCast(_bankingVendorFileItems, BankingVendorFileItems)

        Catch ex As Exception
            Throw ex
        Finally

            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If

        End Try

    End Function

    Public Function GetBankingNewFIIssuanceInfo() As NewFIIssuanceItems
        Try


            Dim _newFIIssuanceItems As NewFIIssuanceItems
            _newFIIssuanceItems = New NewFIIssuanceItems
            ' No filter is passed, so the result holds every row the issuance mapping returns.
            DBHelper.Search(Mapping.NewFIIssuanceMapping.GetMappings, _newFIIssuanceItems)
            GetBankingNewFIIssuanceInfo = _newFIIssuanceItems


        Catch ex As Exception
            Throw ex
        Finally

            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If

        End Try

    End Function
    Public Function GetBankingNewFIIssuanceInfoVelvirexFormat() As NewFIIssuanceItemsVelvirex
        Try

            Dim _newFIIssuanceItemsVelvirex As NewFIIssuanceItemsVelvirex
            _newFIIssuanceItemsVelvirex = New NewFIIssuanceItemsVelvirex()
            ' Reads the same kind of issuance data with no filter, through a second mapping that
            ' produces the other output format.
            DBHelper.Search(Mapping.NewFIIssuanceMappingVelvirexFormat.GetMappings, _newFIIssuanceItemsVelvirex)
            GetBankingNewFIIssuanceInfoVelvirexFormat = _newFIIssuanceItemsVelvirex


        Catch ex As Exception
            Throw ex
        Finally

            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If

        End Try

    End Function

#End Region


#Region "Store Types"
    Public Function GetStoreTypes() As StoreTypes
        Try
            ' The implicit return variable is created first and then filled in place by Search, so
            ' an empty table still returns an empty collection, not Nothing.
            GetStoreTypes = New StoreTypes
            DBHelper.Search(Mapping.StoreTypeMapping.GetMappings, GetStoreTypes)
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    Public Function SavestoreType(ByVal storeType As StoreType) As StoreType
        Try
            ' Returns the same instance it was given, so any values Save writes onto it, such as a
            ' generated key, reach the caller.
            DBHelper.Save(storeType)
            SavestoreType = storeType
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function
    'DeleteStoreType()
    '************************* 
    '   DESCRIPTION: Delete StoreType object from the database
    '   PARAMETERS : storeType
    '   RETURNS    : None
    Public Sub DeleteStoreType(ByVal storeType As StoreType)
        Try
            ' Runs without its own transaction; when a caller has one open, the delete joins it
            ' and is committed or rolled back with it.
            DBHelper.Delete(storeType)
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub
    '*************************

#End Region


#Region "Other Wic Programs"

    ' GetOtherWicPrograms() 
    '************************* 
    '   DESCRIPTION: Get list of other WIC programs from the db
    '   PARAMETERS :  
    '   RETURNS    : OtherWicPrograms object
    Public Function GetOtherWicPrograms() As OtherWicPrograms
        Try
            GetOtherWicPrograms = New OtherWicPrograms
            DBHelper.Search(Mapping.OtherWicProgramMapping.GetMappings, GetOtherWicPrograms)
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function
    '************************ 
    'SaveOtherWicProgram()
    '   DESCRIPTION: Add or update WicProgram object into the database 
    '   PARAMETERS : otherWicProgram
    '   RETURNS    : otherWicProgram
    Public Function SaveOtherWicProgram(ByVal otherWicProgram As OtherWicProgram) As OtherWicProgram
        Try
            ' Save is called without a transaction of its own, so inside a caller's transaction
            ' this write commits or rolls back with the caller's work.
            DBHelper.Save(otherWicProgram)
            SaveOtherWicProgram = otherWicProgram
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function
    '************************
    ' DeleteOtherWicProgram()
    '   DESCRIPTION: Delete otherWicProgram object from the database 
    '   PARAMETERS : otherWicProgram
    '   RETURNS    :
    Public Sub DeleteOtherWicProgram(ByVal otherWicProgram As OtherWicProgram)
        Try
            ' A single delete with no check for rows that reference the program; whatever the
            ' database does with such rows reaches the caller through the Catch.
            DBHelper.Delete(otherWicProgram)
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub
    '*************************
#End Region

    Public Sub DeleteWholeSaler(ByVal wholeSaler As Wholesaler)
        Try
            ' Deletes only the wholesaler row itself, with no reference counts like those run
            ' before deleting a food distribution item.
            DBHelper.Delete(wholeSaler)
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub
#Region "Food Distribution Item"
    Public Function SaveFoodDistributionItem(ByVal foodDistributionItem As WIC.FoodInstruments.FoodDistributionItem) As WIC.FoodInstruments.FoodDistributionItem
        Try
            ' The item save and the stored procedure call below must succeed or fail together, so
            ' both run inside this transaction.
            DBHelper.BeginTrans()
            ' IsNew is read before Save so that the choice to run the stored procedure reflects
            ' the item's state when the call began, whatever Save does to the flag.
            Dim isNew As Boolean = foodDistributionItem.IsNew
            DBHelper.Save(foodDistributionItem)

            If isNew Then
                ' Only newly created items get the stored procedure run, with the new
                ' DistributionItemID and the current user.
                Using command As New SqlCommand("dbo.uspVendorAddNewPriceListItems")

                    command.CommandType = CommandType.StoredProcedure

                    ' Each parameter is added only when its value is non-empty, so the procedure
                    ' receives only the parameters that have values.
                    If Not String.IsNullOrEmpty(foodDistributionItem.DistributionItemId) Then
                        ' The string id goes into an Int parameter, so a non-numeric id fails when
                        ' the command executes, and the Catch rolls back the item save.
                        command.Parameters.Add("@DistributionItemID", SqlDbType.Int).Value = foodDistributionItem.DistributionItemId
                    End If

                    If Not String.IsNullOrEmpty(DBHelper.User) Then
                        command.Parameters.Add("@UserID", SqlDbType.VarChar).Value = DBHelper.User
                    End If

                    ' Both branches run the same call; the only difference is that the command
                    ' joins the open transaction when there is one.
                    If DBHelper.inTransaction Then
                        command.Transaction = DBHelper.Transaction

                        DBUtil.ExecuteNonQuery(command, DBHelper.DatabaseConnection)
                    Else
                        DBUtil.ExecuteNonQuery(command, DBHelper.DatabaseConnection)
                    End If
                End Using
            End If

            DBHelper.CommitTrans()

        Catch ex As Exception
            ' Rolls back both the item save and any stored procedure work before rethrowing, so
            ' the Return below runs only after a commit.
            DBHelper.RollbackTrans()
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

        Return foodDistributionItem
    End Function

    ''' <summary>
    ''' Refuses to delete an item that is still referenced. It counts rows with this
    ''' DistributionItemID in six tables, throws when any count is above zero, and otherwise removes
    ''' dependent rows and then the item, all in one transaction.
    ''' </summary>
    Public Sub DeleteFoodDistributionItem(ByVal foodDistributionItem As WIC.FoodInstruments.FoodDistributionItem)
        Try
            DBHelper.BeginTrans()

            Dim _itemPurchasePriceCount, _foodInstrumentItemCount, _foodInstrumentTypeItemCount, _PeerGroupCount, _PeerGroupHistoryCount, _registeredVendorPriceCount As Integer
            _itemPurchasePriceCount = CountDistributionItemRows("itempurchasesize", foodDistributionItem.DistributionItemId)
            _foodInstrumentItemCount = CountDistributionItemRows("foodinstrumentitem", foodDistributionItem.DistributionItemId)
            _foodInstrumentTypeItemCount = CountDistributionItemRows("foodinstrumentTypeitem", foodDistributionItem.DistributionItemId)
            _PeerGroupCount = CountDistributionItemRows("PeerGroupFoodItem", foodDistributionItem.DistributionItemId)
            _PeerGroupHistoryCount = CountDistributionItemRows("PeerGroupFoodItemHistory", foodDistributionItem.DistributionItemId)
            _registeredVendorPriceCount = CountDistributionItemRows("VendorPrice", foodDistributionItem.DistributionItemId)

            ' Or evaluates every count, which is harmless here because all six were already
            ' fetched. If, say, only VendorPrice holds 2 rows for the item, this test is true and
            ' the delete is refused.
            If (_itemPurchasePriceCount > 0 Or _foodInstrumentItemCount > 0 Or _PeerGroupCount > 0 Or _foodInstrumentTypeItemCount > 0 Or _registeredVendorPriceCount > 0 Or _PeerGroupHistoryCount > 0) Then
                ' Callers get exactly this text as the exception Message after the Catch below
                ' rolls back the transaction.
                Throw New Exception("FOODITEMREFERRED")

            Else

                ' Rebate agreement items are not among the counted tables, so they never block the
                ' delete and are removed first. The item row itself is deleted last, after all
                ' rows that point to it.
                DeleteRebateAgreementItems(foodDistributionItem.DistributionItemId)
                DeleteItemPurchaseSize(foodDistributionItem.DistributionItemId)
                DeleteFoodInstrumentItem(foodDistributionItem.DistributionItemId)
                DeleteFoodInstrumentTypeItem(foodDistributionItem.DistributionItemId)
                DeletePeerGroupFoodItemHistory(foodDistributionItem.DistributionItemId)
                DeletePeerGroupFoodItem(foodDistributionItem.DistributionItemId)
                DeleteVendorPrice(foodDistributionItem.DistributionItemId)
                DBHelper.Delete(foodDistributionItem)
                DBHelper.CommitTrans()
            End If


        Catch ex As Exception
            DBHelper.RollbackTrans()
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

        Return
    End Sub

    ''' <summary>
    ''' Counts the rows in the named table that have the given DistributionItemID. The table name is
    ''' concatenated into the SQL text, and the callers above pass only fixed names; the id travels
    ''' as an Int parameter.
    ''' </summary>
    Private Function CountDistributionItemRows(ByVal tableName As String, ByVal distributionItemId As String) As Integer
        Using command As New SqlCommand("select count(*) from " & tableName & " where DistributionitemID=@DistributionItemID")
            command.Parameters.Add("@DistributionItemID", SqlDbType.Int).Value = distributionItemId
            ' Opens the shared connection when it is closed and leaves it open; the calling
            ' method's Finally closes it later.
            If DBHelper.DatabaseConnection.State <> ConnectionState.Open Then
                DBHelper.DatabaseConnection.Open()
            End If
            command.Connection = DBHelper.DatabaseConnection
            ' Inside a transaction the command must be given that transaction, or the count would
            ' not run on the transaction's connection.
            If DBHelper.inTransaction Then
                command.Transaction = DBHelper.Transaction
            End If
            Return CInt(command.ExecuteScalar())
        End Using
    End Function
#End Region

#Region "ReturnedCheck"
    ''' <summary>
    ''' Loads the bundle and then its checks with the same ReturnedFIBundleId filter, and attaches
    ''' the checks to the first bundle found. When no bundle has that id, Item(0) raises an
    ''' exception that propagates to the caller.
    ''' </summary>
    Public Function GetFoodCheckBundle(ByVal returnedCheckBundleId As Integer) As ReturnedCheckBundle

        Dim _returnedCheckBundles As ReturnedCheckBundles = New ReturnedCheckBundles()
        Dim _filters As Filters = New Filters()

        Try
            _filters.Add(New Filter("ReturnedFIBundleId", OperatorType.Equal, returnedCheckBundleId))
            DBHelper.Search(Mapping.ReturnedCheckBundleMapping.GetMappings, _returnedCheckBundles, _filters)

            Dim _returnedChecks As ReturnedChecks = New ReturnedChecks
            _filters = Nothing
            _filters = New Filters()
            _filters.Add(New Filter("ReturnedFIBundleId", OperatorType.Equal, returnedCheckBundleId))
            DBHelper.Search(Mapping.ReturnedCheckMapping.GetMappings, _returnedChecks, _filters)

            _returnedCheckBundles.Item(0).Checks = New ReturnedChecks
            _returnedCheckBundles.Item(0).Checks = _returnedChecks
            GetFoodCheckBundle = _returnedCheckBundles.Item(0)

        Catch ex As Exception
            Throw ex
        Finally
            _filters = Nothing
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Records a vendor event and then the bundle and its checks, all in one transaction. The
    ''' event's EventId becomes the bundle's ReturnedFIBundleId, so bundle and event share one id;
    ''' DeleteReturnedCheckBundle relies on this to find the event.
    ''' </summary>
    Public Function SaveFoodCheckBundle(ByVal foodCheckBundle As ReturnedCheckBundle, ByVal eventType As String, ByVal description As String, ByVal startDate As Date) As VendorEvent
        Try
            DBHelper.BeginTrans()
            Dim _vendorEvent As New VendorEvent

            With _vendorEvent
                .VendorId = foodCheckBundle.VendorId
                .Description = description
                .StartDate = startDate
                ' eventType must hold an integer; otherwise CInt throws after BeginTrans, and the
                ' Catch rolls back.
                .Type = CInt(eventType)
            End With

            _vendorEvent = SaveEvent(_vendorEvent)
            foodCheckBundle.ReturnedFIBundleId = _vendorEvent.EventId
            DBHelper.Save(foodCheckBundle)

            ' save return checks
            For Each _check As ReturnedCheck In foodCheckBundle.Checks
                ' Each check is stamped with the bundle id before saving, so it is linked to the
                ' bundle whatever id it had before.
                _check.ReturnedFIBundleId = foodCheckBundle.ReturnedFIBundleId
                DBHelper.Save(_check)
            Next
            DBHelper.CommitTrans()
            SaveFoodCheckBundle = _vendorEvent
        Catch ex As Exception
            DBHelper.RollbackTrans()
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    Public Sub DeleteReturnedCheckBundle(ByVal foodCheckBundles As ReturnedCheckBundles)
        ' Captured before any work, so only the call that began the transaction commits or rolls
        ' it back.
        Dim ownTransaction As Boolean = Not DBHelper.inTransaction
        Try
            Dim _checkbundle As ReturnedCheckBundle
            Dim _event As VendorEvent
            ' All deletes run in one transaction, the caller's when one is open (DeleteEventFollowup).
            ' For each bundle, the event, then its checks, then the bundle itself are deleted.
            If ownTransaction Then DBHelper.BeginTrans()
            For Each _checkbundle In foodCheckBundles
                _event = New VendorEvent
                ' Finds the event by the bundle id, which equals the event id as set in
                ' SaveFoodCheckBundle.
                _event = GetEvent(_checkbundle.ReturnedFIBundleId)
                DBHelper.Delete(_event)
                _event = Nothing
                For Each _returnCheck As ReturnedCheck In _checkbundle.Checks
                    DBHelper.Delete(_returnCheck)
                Next
                DBHelper.Delete(_checkbundle)
            Next
            If ownTransaction Then DBHelper.CommitTrans()
        Catch ex As Exception
            ' When the caller owns the transaction, this method leaves it alone and rethrows, so
            ' the caller decides whether to roll back.
            If ownTransaction AndAlso DBHelper.inTransaction Then DBHelper.RollbackTrans()
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

#End Region

#Region "Reports"

    'Get the Outstanding Application List Items
    Public Function GetOutstandingApplicaitonListItems() As OutstandingApplicationListItems

        Dim _outstandingApplicationListItems As OutstandingApplicationListItems
        _outstandingApplicationListItems = New OutstandingApplicationListItems

        Try
            ' No filter is passed, so every row the outstanding application mapping returns is
            ' listed.
            DBHelper.Search(Mapping.OutstandingApplicationListItemMapping.GetMappings, _outstandingApplicationListItems)

            Return _outstandingApplicationListItems
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If

        End Try


    End Function


    Public Function GetVendorComplaintReportListItems(ByVal fromDate As Date, ByVal toDate As Date) As VendorComplaintReportListItems
        Dim _vendorComplaintReportListItems As VendorComplaintReportListItems
        Dim _filters As Filters
        _vendorComplaintReportListItems = New VendorComplaintReportListItems()
        _filters = New Filters()
        Try
            ' Both bounds are inclusive, and both filters apply to the same ReceivedDate column.
            _filters.Add(New Filter("ReceivedDate", OperatorType.GreaterThanOrEqual, fromDate))
            _filters.Add(New Filter("ReceivedDate", OperatorType.LessThanOrEqual, toDate))

            DBHelper.Search(Mapping.VendorComplaintReportListItemMapping.GetMappings, _vendorComplaintReportListItems, _filters)
            Return _vendorComplaintReportListItems

        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    Public Function GetVendorMonitoringReportListItems(ByVal FromDate As Date, ByVal ToDate As Date) As VendorMonitoringReportListItems
        Dim _vendorMonitoringReportListItems As VendorMonitoringReportListItems
        Dim _filters As Filters
        _vendorMonitoringReportListItems = New VendorMonitoringReportListItems()
        _filters = New Filters()
        Try
            ' The visit date range is inclusive at both ends.
            _filters.Add(New Filter("VisitDate", OperatorType.GreaterThanOrEqual, FromDate))
            _filters.Add(New Filter("VisitDate", OperatorType.LessThanOrEqual, ToDate))

            DBHelper.Search(Mapping.VendorMonitoringReportListItemMapping.GetMappings, _vendorMonitoringReportListItems, _filters)
            Return _vendorMonitoringReportListItems
        Catch ex As Exception
            ' Throw with no operand rethrows the exception with its original stack trace.
            Throw
        Finally
            _filters = Nothing
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function


    Public Function GetVendorViolationPointsListItems(ByVal fromDate As Date, ByVal toDate As Date) As VendorViolationPointsListItems
        Dim _vendorViolationPointsListItems As VendorViolationPointsListItems
        Dim _filters As Filters

        _vendorViolationPointsListItems = New VendorViolationPointsListItems()
        _filters = New Filters()
        Try
            ' Uses the same inclusive VisitDate range as the monitoring report, with a different
            ' mapping.
            _filters.Add(New Filter("VisitDate", OperatorType.GreaterThanOrEqual, fromDate))
            _filters.Add(New Filter("VisitDate", OperatorType.LessThanOrEqual, toDate))

            DBHelper.Search(Mapping.VendorViolationPointsListItemMapping.GetMappings, _vendorViolationPointsListItems, _filters)
            Return _vendorViolationPointsListItems

        Catch ex As Exception
            Throw ex
        Finally
            _filters = Nothing
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Returns a random sample of vendors whose CurrentStatus is 3 or 7, sized as the given
    ''' percentage of that set.
    ''' </summary>
    Public Function GetRoutineMonitoringReportListItems(ByVal percentage As Integer) As RoutineMonitoringReportListItems
        Dim CountArray As New ArrayList
        Dim _filters As Filters
        Dim temp As Integer
        Dim R1 As Integer
        Dim M As RoutineMonitoringReportListItems
        Dim n1 As Integer
        Dim N As RoutineMonitoringReportListItems

        _filters = New Filters
        M = New RoutineMonitoringReportListItems
        N = New RoutineMonitoringReportListItems
        Try
            Dim value As Integer

            _filters.Add(New Filter("CurrentStatus", OperatorType.In, New Integer() {3, 7}))

            'works out records with status 3 and 7, then picks a random share of them depending on the specified percentage
            DBHelper.Search(Mapping.RoutineMonitoringReportListItemMapping.GetMappings, M, _filters)

            value = M.Count

            If value > 0 Then
                ' The sample size is rounded by CInt. For example, 30 percent of 7 records gives
                ' 2.1, so 2 are picked. Zero or a negative percentage gives no picks, and an empty
                ' result.
                n1 = CInt(percentage * (value / 100))
                For temp = 1 To n1
                    ' Guards percentages above 100: picking stops once every record has been
                    ' taken, so the result never holds more than the full set.
                    If M.Count = 0 Then Exit For
                    Randomize()
                    ' Rnd returns a value from 0 up to but not including 1, so the index falls
                    ' between 0 and M.Count minus 1. Removing the chosen record below means no
                    ' record is picked twice.
                    R1 = CInt(Int(M.Count * Rnd()))
                    N.Add(M(R1))
                    M.RemoveAt(R1)
                Next
            End If

            Return N

        Catch ex As Exception
            Throw
        Finally
            ' Clearing N here does not affect the caller, because the Return value was already
            ' taken before Finally runs.
            N = Nothing
            _filters = Nothing
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    Public Function GetRedemptionHistory(ByVal corporateParent As String, ByVal fiscalYear As String) As RedemptionHistoryListItems
        Dim _redemptionHistoryListItems As RedemptionHistoryListItems

        Dim _filters As Filters

        _redemptionHistoryListItems = New RedemptionHistoryListItems
        _filters = New Filters()

        Try
            ' fiscalYear must hold an integer, since it is converted with CInt for the start
            ' bound; otherwise the exception propagates.
            _filters.Add(New Filter("CorporateParentId", OperatorType.Equal, corporateParent))
            ' The fiscal year runs from October of the prior year to September of the named one, as yyyyMM:
            ' for "2026" the months "202510" to "202609".
            _filters.Add(New Filter("MonthOfRedemption", OperatorType.GreaterThanOrEqual, (CInt(fiscalYear) - 1).ToString & FiscalYearStartMonth))
            _filters.Add(New Filter("MonthOfRedemption", OperatorType.LessThanOrEqual, fiscalYear & FiscalYearEndMonth))

            DBHelper.Search(Mapping.RedemptionHistoryListItemMapping.GetMappings, _redemptionHistoryListItems, _filters)
            Return _redemptionHistoryListItems

        Catch ex As Exception
            Throw ex
        Finally
            _filters = Nothing
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function


#End Region

End Class
