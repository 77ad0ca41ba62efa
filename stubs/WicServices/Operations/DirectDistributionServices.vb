' WicServicesStandIn: a plain stand-in of the central web services server for this project's runs and tests.
' Operations.DirectDistributionServices: the direct-distribution operations that no manager method serves as the client
' calls them, written from their callers (001 DirectDistribution, 062 FoodCenterUPCReportInvoker), on the central
' database through 048's classes: the food distributed (DIRFoodDistributionManager, which fills a DataSet given to it),
' the counter's system configuration (the rows SystemConfiguration saves, and their saving), the redemption at the
' counter (frmRedemption: a household's food instruments, an instrument's items with what is redeemed of them, the active
' UPCs; RedeemedFoodItems saves a checkout; a receipt held; frmViewHistory: a participant's distributions) and the CVB
' inventory of an inventory location (InventoryManager; Inventory saves its receipts and adjustments).

Imports WIC.DirectDistribution

Namespace Global.WicServicesStandIn.Operations

    Public Class DirectDistributionServices
        Inherits WIC.Common.BusinessManagerBase

        ''' <summary>062 FoodCenterUPCReportInvoker: the food distributed in the range, by agency and clinic, detail or summary.</summary>
        Public Function GetDIRFoodDistributed(ByVal fromDate As String, ByVal toDate As String, ByVal agencyId As String, ByVal serviceSiteId As String, ByVal IncludeDetail As Boolean, ByVal IncludeSummary As Boolean) As DataSet
            Dim data As New dsDIRFoodDistributed()
            Call New DIRFoodDistributionManager(data).LoadDIRFoodDistributed(fromDate, toDate, agencyId, serviceSiteId, IncludeDetail, IncludeSummary)
            Return data
        End Function

        ''' <summary>001 SystemConfigurationManager: the counter's point-of-sale and scale settings.</summary>
        Public Function GetSystemConfiguration() As DataSet
            Dim data As New dsSystemConfiguration()
            Try
                DBHelper.FillTable("select * from DirectDistributionConfiguration", CType(data.DirectDistributionConfiguration, DataTable))
            Finally
                DBHelper.DatabaseConnection.Close()
            End Try
            Return data
        End Function

        ''' <summary>001 frmConfigureSystems: the counter's settings saved (SystemConfiguration inserts a new row, updates one read), read back.</summary>
        Public Function SaveSystemConfiguration(ByVal dsXML As dsSystemConfiguration) As DataSet
            Call New SystemConfiguration(dsXML).SaveSystemConfigurationItems()
            Return GetSystemConfiguration()
        End Function

        ''' <summary>001 frmRedemption: the food instruments issued to the household's members, by their food package lists.</summary>
        Public Function LoadDirectDistributionFoodInstruments(ByVal householdID As String) As DataSet
            Dim data As New dsFoodInstrumentList()
            Fill(data.Tables("FoodInstruments"), "SELECT f.FOODINSTRUMENTID AS FoodInstrumentID, g.SERIALNO AS SerialNo, g.HOUSEHOLDID AS HouseholdID, g.STATEWICID AS StateWicID, " &
                 "g.LASTNAME AS LastName, g.FIRSTNAME AS FirstName, g.MIDDLEINITIAL AS MiddleInitial, g.FIRSTUSEDATE AS FirstUseDate, g.LASTUSEDATE AS LastUseDate " &
                 "FROM V_DIRECTDIST_GROCERY_LIST g JOIN FOODINSTRUMENT f ON f.SERIALNO = g.SERIALNO WHERE g.HOUSEHOLDID = @p0 AND f.VOIDEDDATE IS NULL", householdID)
            Return data
        End Function

        ''' <summary>001 frmRedemption: a food instrument's items, issued, redeemed so far (FOODINSTRUMENTITEMREDEEMED) and available.</summary>
        Public Function LoadDirectDistributionFoodInstrumentItems(ByVal foodInstrumentID As Integer) As DataSet
            Dim data As New dsFoodInstrumentBalance()
            Fill(data.Tables("FoodInstrumentItems"), "SELECT i.FOODINSTRUMENTID AS FoodInstrumentID, i.DISTRIBUTIONITEMID AS DistributionItemID, d.DESCRIPTION AS Description, " &
                 "i.ITEMQUANTITY AS IssuedQty, r.Redeemed AS RedeemedQty, i.ITEMQUANTITY - r.Redeemed AS AvailableQty, ' ' AS Flag, d.BASEFOODCATEGORYID AS BaseFoodCategoryID, " &
                 "g.FIRSTUSEDATE AS PrintedFDTU, g.LASTUSEDATE AS LastUseDate, f.SERIALNO AS SerialNo " &
                 "FROM FOODINSTRUMENTITEM i JOIN FOODINSTRUMENT f ON f.FOODINSTRUMENTID = i.FOODINSTRUMENTID " &
                 "JOIN (SELECT x.FOODINSTRUMENTID, x.DISTRIBUTIONITEMID, ISNULL(SUM(y.REDEEMEDQUANTITY), 0) AS Redeemed FROM FOODINSTRUMENTITEM x LEFT JOIN FOODINSTRUMENTITEMREDEEMED y " &
                 "ON y.FOODINSTRUMENTID = x.FOODINSTRUMENTID AND y.DISTRIBUTIONITEMID = x.DISTRIBUTIONITEMID WHERE x.FOODINSTRUMENTID = @p0 GROUP BY x.FOODINSTRUMENTID, x.DISTRIBUTIONITEMID) r " &
                 "ON r.FOODINSTRUMENTID = i.FOODINSTRUMENTID AND r.DISTRIBUTIONITEMID = i.DISTRIBUTIONITEMID " &
                 "LEFT JOIN FOODDISTRIBUTIONITEM d ON d.DISTRIBUTIONITEMID = i.DISTRIBUTIONITEMID LEFT JOIN V_DIRECTDIST_GROCERY_LIST g ON g.SERIALNO = f.SERIALNO " &
                 "WHERE i.FOODINSTRUMENTID = @p0", foodInstrumentID)
            Return data
        End Function

        ''' <summary>001 frmViewHistory: each distribution of the participant's food instruments, with what was redeemed of the item before it and what it left.</summary>
        Public Function LoadFoodInstrumentItemsHistory(ByVal stateWicID As String) As DataSet
            Dim data As New dsFoodInstrumentHistory()
            Fill(data.FoodInstrumentItemsHistory, "SELECT r.FOODINSTRUMENTID AS FoodInstrumentID, f.SERIALNO AS SerialNo, r.DISTRIBUTIONITEMID AS DistributionItemID, d.DESCRIPTION AS Description, " &
                 "i.ITEMQUANTITY AS IssuedQty, r.REDEEMEDQUANTITY AS RedeemedQty, ' ' AS Flag, i.ITEMQUANTITY - p.Redeemed - r.REDEEMEDQUANTITY AS AvailableQty, r.PURCHASEDATE AS PurchaseDate, " &
                 "p.Redeemed AS PrevRedeemedQty, r.INVENTORYLOCATIONID AS InventoryLocationID, l.NAME AS InventoryLocationName, r.CREATEUSERID AS UserID " &
                 "FROM FOODINSTRUMENTITEMREDEEMED r JOIN FOODINSTRUMENT f ON f.FOODINSTRUMENTID = r.FOODINSTRUMENTID JOIN V_DIRECTDIST_GROCERY_LIST g ON g.SERIALNO = f.SERIALNO " &
                 "JOIN (SELECT x.REDEEMEDITEMID, ISNULL(SUM(y.REDEEMEDQUANTITY), 0) AS Redeemed FROM FOODINSTRUMENTITEMREDEEMED x LEFT JOIN FOODINSTRUMENTITEMREDEEMED y " &
                 "ON y.FOODINSTRUMENTID = x.FOODINSTRUMENTID AND y.DISTRIBUTIONITEMID = x.DISTRIBUTIONITEMID AND y.REDEEMEDITEMID < x.REDEEMEDITEMID GROUP BY x.REDEEMEDITEMID) p ON p.REDEEMEDITEMID = r.REDEEMEDITEMID " &
                 "LEFT JOIN FOODINSTRUMENTITEM i ON i.FOODINSTRUMENTID = r.FOODINSTRUMENTID AND i.DISTRIBUTIONITEMID = r.DISTRIBUTIONITEMID " &
                 "LEFT JOIN FOODDISTRIBUTIONITEM d ON d.DISTRIBUTIONITEMID = r.DISTRIBUTIONITEMID LEFT JOIN INVENTORYLOCATION l ON l.INVENTORYLOCATIONID = r.INVENTORYLOCATIONID " &
                 "WHERE g.STATEWICID = @p0", stateWicID)
            Return data
        End Function

        ''' <summary>001 frmRedemption: the UPCs and PLUs allowed today, with their item, price and package (CVB: a cash-value item).</summary>
        Public Function LoadDirectDistributionActiveUpcs() As DataSet
            Dim data As New dsRedeemedFoodItems()
            Fill(data.Tables("ActiveUPCs"), "SELECT u.UpcCd AS UPC, u.ITEMPRICE AS Price, u.UpcDESCRIPTION AS UpcDescription, u.UpcPackageSizeUnits AS PackageSize, " &
                 "u.UpcPackageSizeUnits AS UpcPackageSizeUnits, u.UnitOfMeasureCd AS UOM, u.Quantity AS PackageQty, ' ' AS Flag, ISNULL(u.PLUInd, 'N') AS PluInd, " &
                 "CASE WHEN d.BASEFOODCATEGORYID = 'L' THEN 'Y' ELSE 'N' END AS CVB, u.DistributionItemID AS DistributionItemID " &
                 "FROM EbtAuthorizedUpc u LEFT JOIN FOODDISTRIBUTIONITEM d ON d.DISTRIBUTIONITEMID = u.DistributionItemID " &
                 "WHERE u.Allowable = 'Y' AND u.StartDate <= GETDATE() AND (u.EndDate IS NULL OR u.EndDate >= GETDATE())")
            Return data
        End Function

        ''' <summary>001 frmRedemption: the UPCs added at the counter and the items of a checkout saved, as saved.</summary>
        Public Function SaveDirectDistributionRedeemedFoodItems(ByVal dsXML As dsRedeemedFoodItems) As DataSet
            Dim items As New RedeemedFoodItems(dsXML)
            items.SaveActiveUPCs()
            items.SaveRedeemedItems()
            Return items.DataSet
        End Function

        ''' <summary>001 frmRedemption Hold Receipt: the receipt held (RedeemGroceryListManager saves it); the empty answer the window reads as held, on which it closes.</summary>
        Public Function SaveHeldReciepts(ByVal HeldRecieptXml As RedeemedHeldReciepts) As String
            Call New RedeemGroceryListManager().SaveHeldReciepts(HeldRecieptXml)
            Return ""
        End Function

        ''' <summary>001 InventoryManager: the location's open CVB batches (receipts and adjustments not emptied).</summary>
        Public Function LoadCVBActiveInventory(ByVal LocactionId As Integer) As DataSet
            Return LoadCVBInventory(LocactionId, "N")
        End Function

        ''' <summary>001 InventoryManager: every CVB inventory row of the location.</summary>
        Public Function LoadCVBCompleteInventory(ByVal LocactionId As Integer) As DataSet
            Return LoadCVBInventory(LocactionId, Nothing)
        End Function

        ''' <summary>001 InventoryManager: the CVB receipts and adjustments saved (Inventory.Save); the location's open batches read back.</summary>
        Public Function SaveCVBInventory(ByVal dsXml As dsInventory) As DataSet
            Dim inventory As New Inventory(dsXml)
            inventory.Save()
            Return LoadCVBInventory(inventory.LocationID, "N")
        End Function

        ''' <summary>A location's CVB inventory (only the rows whose IsEmpty is given, where given), its transaction types, the CVB UPCs it may stock and the allowable UPCs.</summary>
        Private Function LoadCVBInventory(ByVal locationId As Integer, ByVal isEmpty As String) As DataSet
            Dim data As New dsInventory()
            Fill(data.CVBInventory, "SELECT i.KeyIndex, i.LocationID, i.BatchID, i.TransactionTypeID, t.TransactionType, i.TransactionDate, i.UpcCD AS UPCCd, i.Quantity, i.IsEmpty, " &
                 "i.Price, i.PricePerQuantity, i.CreateUserID AS CREATEUSERID, i.CreateDtTm AS CREATEDTTM, i.ModifyUserID AS MODIFYUSERID, i.ModifyDtTm AS MODIFYDTTM, ' ' AS ModificationFlag, " &
                 "u.UpcDESCRIPTION AS UpcDescription, u.UnitOfMeasureCd AS UnitOfMeasureCD FROM DirectDistributionInventory i " &
                 "LEFT JOIN DirectDistributionTransactionType t ON t.TransactionTypeID = i.TransactionTypeID LEFT JOIN EbtAuthorizedUpc u ON u.UpcCd = i.UpcCD " &
                 "WHERE i.LocationID = @p0 AND (@p1 IS NULL OR i.IsEmpty = @p1)", locationId, If(isEmpty, CObj(DBNull.Value)))
            Fill(data.TransactionTypes, "SELECT TransactionTypeID, TransactionType, SortOrder, Active FROM DirectDistributionTransactionType")
            Fill(data.CVBUPCs, "SELECT u.UpcCd AS UPCCD, u.StateCd AS STATECD, u.UpcDESCRIPTION AS UPCDESCRIPTION, u.UnitOfMeasureCd AS UNITOFMEASURECD, u.Allowable AS ALLOWABLE, " &
                 "u.StartDate AS STARTDATE, u.EndDate AS ENDDATE, u.PLUInd AS PLUIND FROM EbtAuthorizedUpc u JOIN FOODDISTRIBUTIONITEM d ON d.DISTRIBUTIONITEMID = u.DistributionItemID " &
                 "WHERE u.Allowable = 'Y' AND d.BASEFOODCATEGORYID = 'L'")
            Fill(data.AllowableUPCs, "SELECT UpcDESCRIPTION AS UPCDESCRIPTION, UpcCd AS UPCCD, Allowable AS ALLOWABLE, PLUInd AS PLUIND FROM EbtAuthorizedUpc WHERE Allowable = 'Y'")
            Return data
        End Function

        ''' <summary>Fills a table of a typed DataSet from a query whose values @p0, @p1 ... are given.</summary>
        Private Sub Fill(ByVal table As DataTable, ByVal sql As String, ParamArray ByVal values() As Object)
            Try
                Using command As New SqlClient.SqlCommand(sql, CType(DBHelper.DatabaseConnection, SqlClient.SqlConnection)), adapter As New SqlClient.SqlDataAdapter(command)
                    For i As Integer = 0 To values.Length - 1
                        command.Parameters.AddWithValue("@p" & i, values(i))
                    Next
                    adapter.Fill(table)
                End Using
            Finally
                DBHelper.DatabaseConnection.Close()
            End Try
        End Sub

    End Class

End Namespace
