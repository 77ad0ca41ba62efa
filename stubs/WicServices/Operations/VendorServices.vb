' WicServicesStandIn: a plain stand-in of the central web services server for this project's runs and tests.
' Operations.VendorServices: operations of the vendor service that neither 057's VendorService nor 059's VendorManager
' holds, written from their callers (the vendor windows of 040, 036 and 064, the reference utility's 066), doing their
' work on the central database through the vendor manager and 059's violation type, monitor area and notification
' classes; the corporate parents' list (064 frmCorporateParents) from V_CORPORATEPARENT, the vendors EBT Redemption
' Data picks from and its search of the EBT processor's redemptions (FOODINSTRUMENTITEMREDEEMED, by business day), the vendor
' file sent to the processor (041's export), the retail items (064 frmManageRetailItems), the vendors' above-50% flags (064 frmAbove50PercentVendors)
' the vendor's violations the Event Log's violation alert check reads (036 ctlEvents.CheckViolationAlert) and the settings
' of the UPC MAR calculation and its Recalculate (040 frmMARManagement, by 059's EBTMARVariables and EBTMAR), the MARs
' overridden (frmMAROverride, by EBTMAROverride and EBTMAR) and those waiting for approval (frmMARApproval, by EBTMARApproval).
' A vendor's document with its image, by date added or by occurrence (064 ctlDocumentScanning, frmDocument). A SNAP action
' saved, answering its event (064 frmSnap). The whole-month vendor reports (040 frmVendorReports) by 059's report classes. Vendors With No Activity (040 frmVendorReports) by 059 VendorsWithNoActivity.

Imports DRALENIA.BPDS.DataAccess

Namespace Global.WicServicesStandIn.Operations

    Public Class VendorServices
        Inherits WIC.Common.BusinessManagerBase

        ''' <summary>
        ''' The corporate parents as one table, by name (064 frmCorporateParents lists and formats each one's name, mailing
        ''' address, city, state and ZIP code, telephone and federal tax number, and opens one by its CorporateParentID).
        ''' </summary>
        Public Function GetCorporateParentsDataTable() As DataTable
            Dim parents As New DataTable("CorporateParents")
            Try
                DBHelper.FillTable("SELECT CORPORATEPARENTID AS CorporateParentID, COALESCE(NAME, '') AS Name, COALESCE(MAILINGADDRESS1, '') AS MailingAddress, " &
                    "COALESCE(MAILINGCITY, '') AS MailingCity, COALESCE(MAILINGSTATECD, '') AS MailingStateCode, COALESCE(MAILINGZIPCODE, '') AS MailingZipCode, " &
                    "COALESCE(TELEPHONE, '') AS Telephone, COALESCE(FEDERALTAXNUMBER, '') AS FederalTaxNumber FROM V_CORPORATEPARENT ORDER BY NAME", parents)
            Finally
                DBHelper.DatabaseConnection.Close()
            End Try
            Return parents
        End Function

        ''' <summary>
        ''' A vendor's document with its image, by the date/time it was added (064 ctlDocumentScanning's View Document), or
        ''' the document of an occurrence (064 frmDocument, a Document event opened again): the vendor manager's
        ''' GetVendorImages with the image data, as the XML of its data set the agent reads into VendorImages.
        ''' </summary>
        Public Function GetVendorImage(ByVal pVendorId As String, ByVal pAddedDate As Date) As String
            Return WIC.Common.ObjectTranslator.toXML(New WIC.Vendor.VendorManager().GetVendorImages(pVendorId, Nothing, Nothing, pAddedDate, Nothing, Nothing, True, Nothing))
        End Function

        Public Function GetVendorScanEventImage(ByVal pVendorId As String, ByVal pOccurenceId As String) As String
            Return WIC.Common.ObjectTranslator.toXML(New WIC.Vendor.VendorManager().GetVendorImages(pVendorId, Nothing, pOccurenceId, Nothing, Nothing, Nothing, True, Nothing))
        End Function

        ''' <summary>
        ''' The vendors a group training is scheduled for (040 frmScheduleGroupTraining), by vendor id, store types,
        ''' peer groups, status, county, city and ZIP code (those given), as the Translator writes VendorTrainingListItems.
        ''' </summary>
        Public Function SearchTraining(ByVal VendorId As String, ByVal VendorTypeCode() As Integer, ByVal PeerGroup() As Integer, ByVal Status As String, ByVal CountyCode As String, ByVal CityCode As String, ByVal ZipCode As String) As String
            Dim found As DataSet = New WIC.Vendor.VendorManager().Search(pStatusCodes:=Status, pZipCode:=ZipCode, pCityCode:=CityCode, pCountyCode:=CountyCode,
                pPeerGroupCodes:=List(PeerGroup), pVendorIds:=VendorId, pStoreTypeIds:=List(VendorTypeCode), pReturnScheduleTrainingColumns:=True)
            Dim items As Object = WIC.Common.ObjectTranslator.fromXML(found.GetXml(), GetType(WIC.Vendor.VendorTrainingListItems))
            Dim xml As String = Nothing
            Call New Translator().WriteXMLResponse(items, xml)
            Return xml
        End Function

        ''' <summary>
        ''' The vendor's price list of an earlier date with its prices (036 ctlFoodPricing, when a date is picked), as
        ''' the Translator writes VendorPriceListItems: the vendor manager's GetPreviousVendorPrice.
        ''' </summary>
        Public Function GetPreviousVendorPriceLists(ByVal vendorId As String, ByVal pricelistdate As Date) As String
            Dim xml As String = Nothing
            Call New Translator().WriteXMLResponse(New WIC.Vendor.VendorManager().GetPreviousVendorPrice(vendorId, pricelistdate), xml)
            Return xml
        End Function

        ''' <summary>The settings of the UPC MAR calculation, every row saved (040 frmMARManagement, frmMAROverride,
        ''' frmMARApproval read the one in force), by 059's EBTMARVariables; as the XML the windows read into dsEBTMARVariables.</summary>
        Public Function GetEBTMARVariables() As String
            Dim variables As New WIC.Vendor.EBTMARVariables(New WIC.Vendor.dsEBTMARVariables())
            variables.LoadMARVariables()
            Return variables.DataSet.GetXml()
        End Function

        ''' <summary>The settings of the UPC MAR calculation saved (040 frmMARManagement sends dsEBTMARVariables with the new
        ''' row flagged I), by 059's EBTMARVariables; the data set saved, as the XML the window reads back.</summary>
        Public Function SaveEBTMARVariables(ByVal dsXML As String) As String
            Dim data As New WIC.Vendor.dsEBTMARVariables()
            data.ReadXml(New IO.StringReader(dsXML))
            Dim variables As New WIC.Vendor.EBTMARVariables(data)
            variables.SaveMARVariables()
            Return variables.DataSet.GetXml()
        End Function

        ''' <summary>Recalculate of the UPC MAR window (040 frmMARManagement, overrideInterval True: whatever the days since
        ''' the last run): 059's EBTMAR works out each peer group's new MARs from the redemptions of the days evaluated under
        ''' the settings in force and saves them; the empty answer the window takes as done (an error goes back as a fault).</summary>
        Public Function CalculateEBTMAR(ByVal overrideInterval As Boolean) As String
            Call New WIC.Vendor.EBTMAR(New WIC.Vendor.dsEBTMAR()).CalculateMARs(overrideInterval)
            Return String.Empty
        End Function

        ''' <summary>The UPC MARs of a peer group to override (040 frmMAROverride), by 059's EBTMAROverride: each authorized
        ''' product with its MAR in force and the one before (only those with none when bOnlyZeroValues); as the XML the window reads into dsEBTMAROverride.</summary>
        Public Function LoadMAROverride(ByVal peerGroup As String, ByVal bOnlyZeroValues As Boolean) As String
            Dim override As New WIC.Vendor.EBTMAROverride(New WIC.Vendor.dsEBTMAROverride())
            override.LoadMAROverride(Today, Today, peerGroup, bOnlyZeroValues, False)
            Return override.DataSet.GetXml()
        End Function

        ''' <summary>The MARs overridden (040 frmMAROverride sends dsEBTMAR's new rows flagged I with their effective date),
        ''' saved by 059's EBTMAR; the data set saved, as XML.</summary>
        Public Function SaveNewMARs(ByVal dsXML As String, ByVal returnCurrentMars As Boolean) As String
            Dim data As New WIC.Vendor.dsEBTMAR()
            data.ReadXml(New IO.StringReader(dsXML))
            Call New WIC.Vendor.EBTMAR(data).SaveNewMARs()
            Return data.GetXml()
        End Function

        ''' <summary>
        ''' The new MARs waiting for approval (040 frmMARApproval): the rows EBTMAR keeps at 1/1/2099 for a peer group and
        ''' UPC, with the product, its MAR in force and the change; as the XML the window reads into dsEBTMARApproval.
        ''' </summary>
        Public Function GetMARApprovals() As String
            Dim data As New WIC.Vendor.dsEBTMARApproval()
            Try
                DBHelper.FillTable("SELECT F.PEERGROUP AS PeerGroup, F.CAT AS Cat, F.SUBCAT AS Subcat, CS.FOODSUBCATDESCRIPTION AS SubcategoryDesc, F.UPCCD AS UPCCD, " &
                    "UPC.QUANTITY AS Quantity, UPC.UNITOFMEASURECD AS UOM, UPC.UPCDESCRIPTION AS UPCDescription, ISNULL(CUR.MARUPC, 0) AS CurrentMAR, F.MARUPC AS NewMAR, " &
                    "CASE WHEN ISNULL(CUR.MARUPC, 0) = 0 THEN '' ELSE CONVERT(varchar(20), CONVERT(int, ROUND((F.MARUPC - CUR.MARUPC) * 100 / CUR.MARUPC, 0))) + '%' END AS PctChange, " &
                    "F.MARCATSUBCAT AS CategoryMAR, 0 AS AveragePrice, '' AS Approved, PG.DESCRIPTION AS PeerGroupName " &
                    "FROM EBTMAR F JOIN PEERGROUP PG ON PG.PEERGROUP = F.PEERGROUP " &
                    "LEFT JOIN EBTAUTHORIZEDUPC UPC ON CONVERT(bigint, UPC.UPCCD) = CONVERT(bigint, F.UPCCD) " &
                    "LEFT JOIN EBTFOODCATSUBCATEGORY CS ON CS.FOODCATEGORYCD = F.CAT AND CS.FOODSUBCATEGORYCD = F.SUBCAT " &
                    "LEFT JOIN EBTMAR CUR ON CUR.PEERGROUP = F.PEERGROUP AND CUR.UPCCD = F.UPCCD AND CUR.ACTIVEDATE = (SELECT MAX(M.ACTIVEDATE) FROM EBTMAR M " &
                    "WHERE M.PEERGROUP = F.PEERGROUP AND M.UPCCD = F.UPCCD AND M.ACTIVEDATE <= GETDATE()) " &
                    "WHERE F.ACTIVEDATE = CONVERT(datetime, '1/1/2099') ORDER BY F.PEERGROUP, F.CAT, F.SUBCAT, F.UPCCD", data.Tables("MARApproval"))
            Finally
                DBHelper.DatabaseConnection.Close()
            End Try
            Return data.GetXml()
        End Function

        ''' <summary>The MARs approved or denied (040 frmMARApproval sends the whole dsEBTMARApproval), by 059's EBTMARApproval:
        ''' an approved one comes into force today, a denied one is dropped; the rows left, as the XML the window reads back.</summary>
        Public Function SaveMARApprovals(ByVal dsXML As String) As String
            Dim data As New WIC.Vendor.dsEBTMARApproval()
            data.ReadXml(New IO.StringReader(dsXML))
            Dim approval As New WIC.Vendor.EBTMARApproval(data)
            approval.SaveMARApproval()
            Return approval.DataSet.GetXml()
        End Function

        ''' <summary>
        ''' The violation classifications (066 frmViolationClassificationItems, frmViolationTypes), read into
        ''' dsViolationClassification under its column names.
        ''' </summary>
        Public Function GetViolationClassificationItems() As DataSet
            Dim data As New WIC.Utilities.dsViolationClassification()
            Try
                DBHelper.FillTable("SELECT ViolationClassification, Description, FirstOccurrenceFineAmount AS FirstOccuranceFineAmount," &
                    " FirstOccurrenceDisqLength AS FirstOccuranceDisqLength, SubsequentPeriod, SecondOccurrenceFineAmount AS SecondOccuranceFineAmount," &
                    " SecondOccurrenceDisqLength AS SecondOccuranceDisqLength, ThirdOccurrenceFineAmount AS ThirdOccuranceFineAmount," &
                    " ThirdOccurrenceDisqLength AS ThirdOccuranceDisqLength FROM ViolationClassification ORDER BY ViolationClassification",
                    data.Tables(0))
            Finally
                DBHelper.DatabaseConnection.Close()
            End Try
            Return data
        End Function

        ''' <summary>One violation classification (066 frmViolationClassification, to edit or view it).</summary>
        Public Function GetViolationClassification(ByVal vViolationClassificationId As String) As DataSet
            Dim data As DataSet = GetViolationClassificationItems()
            For Each row As DataRow In data.Tables(0).Select()
                If CStr(row("ViolationClassification")) <> vViolationClassificationId Then row.Delete()
            Next
            data.AcceptChanges()
            Return data
        End Function

        ''' <summary>
        ''' The violation types (066 frmViolationTypes, frmViolationClassificationItems, frmMonitoringAreas), read into
        ''' dsViolationTypes: each type's keys as loaded, whether a violation uses it and whether its id stands in another category.
        ''' </summary>
        Public Function GetViolationTypes() As DataSet
            Dim data As New WIC.Vendor.dsViolationTypes()
            Try
                DBHelper.FillTable("SELECT t.Description, t.Category, ISNULL(t.Classification, '') AS Classification, t.SystemDefined, t.ViolationTypeID, t.Category AS OriginalCategory, t.Active," &
                    " CASE WHEN EXISTS (SELECT 1 FROM Violation v WHERE v.Category = t.Category AND v.ViolationTypeID = t.ViolationTypeID) THEN 'Y' ELSE 'N' END AS ViolationTypeInUse," &
                    " CASE WHEN EXISTS (SELECT 1 FROM ViolationType o WHERE o.ViolationTypeID = t.ViolationTypeID AND o.Category <> t.Category) THEN 'Y' ELSE 'N' END AS TypeIDExistsWithOtherCategory," &
                    " t.ViolationTypeID AS OriginalViolationTypeID, t.SortValue, t.SanctionPoints, t.DaysToApply FROM ViolationType t ORDER BY t.SortValue",
                    data.Tables(0))
            Finally
                DBHelper.DatabaseConnection.Close()
            End Try
            Return data
        End Function

        ''' <summary>The violation types added, changed and deleted (066 frmViolationTypes), by 059's ViolationTypeManagement.</summary>
        Public Function SaveViolationTypes(ByVal ds As DataSet) As String
            Dim data As New WIC.Vendor.dsViolationTypes()
            data.Merge(ds)
            Call New WIC.Vendor.ViolationTypeManagement(data).SaveViolationTypes()
            Return ""
        End Function

        ''' <summary>The monitoring areas (066 frmMonitoringAreas, through the agent), by 059's MonitorAreaWrapper.</summary>
        Public Function GetMonitorAreaData() As DataSet
            Dim data As New WIC.Vendor.dsMonitorArea()
            Call New WIC.Vendor.MonitorAreaWrapper(data).GetMonitorAreaData()
            Return data
        End Function

        ''' <summary>The vendors EBT Redemption Data picks from (064 frmEBTRedemption binds VendorID and TradeName), by name, after
        ''' the vendor "0" that its search takes for all vendors.</summary>
        Public Function GetRedemptionVendors() As DataSet
            Dim vendors As New WIC.Vendor.dsEBTRedemption
            Try
                DBHelper.FillTable("SELECT VendorID, TradeName FROM (SELECT '0' AS VendorID, 'All Vendors' AS TradeName, 0 AS Sorted UNION ALL SELECT VENDORID, TRADENAME, 1 FROM VENDOR) v ORDER BY Sorted, TradeName", vendors.Tables("Vendor"))
            Finally
                DBHelper.DatabaseConnection.Close()
            End Try
            Return vendors
        End Function

        ''' <summary>
        ''' The redemptions EBT Redemption Data lists (064 frmEBTRedemption): the columns it asks for (EBTQueryColumns, named
        ''' as it displays them; the summary ones summed over the others), of the redeemed items whose business day falls in
        ''' the dates, as 059 EBTRedemption's where clause picks them (vendor "0" all, "--"/"---" no category/subcategory,
        ''' compliance buys by their food instrument, card number and UPC by their start, with or without leading zeros).
        ''' </summary>
        Public Function GetRedemptionData(ByVal colNamesXMLString As String, ByVal colEnumsXMLString As String, ByVal startDate As Date, ByVal endDate As Date, ByVal vendorID As String, ByVal complianceBuys As WIC.Common.Utilities.PurchaseType, ByVal cardNumber As String, ByVal upcCode As String, ByVal strFoodCategoryCd As String, ByVal strFoodSubCategoryCd As String, ByVal participationMonth As String, ByVal ebtCutOff As Boolean) As String
            Dim names As List(Of String) = CType(WIC.Common.Utilities.FromXMLToObject(colNamesXMLString, GetType(List(Of String))), List(Of String))
            Dim columns As List(Of WIC.Common.Utilities.EBTQueryColumns) = CType(WIC.Common.Utilities.FromXMLToObject(colEnumsXMLString, GetType(List(Of WIC.Common.Utilities.EBTQueryColumns))), List(Of WIC.Common.Utilities.EBTQueryColumns))
            Dim selected As New List(Of String), grouped As New List(Of String), summed As Boolean = False
            For i As Integer = 0 To columns.Count - 1
                Dim expression As String = RedemptionColumn(columns(i))
                If columns(i) >= WIC.Common.Utilities.EBTQueryColumns.SumPaidAmount Then summed = True Else grouped.Add(expression)
                selected.Add(expression & " AS [" & names(i) & "]")
            Next
            Dim sql As String = "SELECT " & String.Join(", ", selected) & " FROM FOODINSTRUMENTITEMREDEEMED RED" &
                " LEFT JOIN FOODINSTRUMENT FI ON FI.FOODINSTRUMENTID = RED.FOODINSTRUMENTID LEFT JOIN FOODINSTRUMENTSET FIS ON FIS.FOODINSTRUMENTSETID = FI.FOODINSTRUMENTSETID" &
                " LEFT JOIN (SELECT DISTINCT FoodInstrumentId AS FOODINSTRUMENTID FROM COMPLIANCEBUYFI) CFI ON CFI.FOODINSTRUMENTID = RED.FOODINSTRUMENTID" &
                " LEFT JOIN VENDOR V ON CAST(V.VENDORID AS int) = CAST(RED.VENDORID AS int) LEFT JOIN EbtAuthorizedUpc UPC ON UPC.UpcCd = RED.UPCCD" &
                " WHERE RED.BusinessDay IS NOT NULL AND RED.BusinessDay BETWEEN @start AND @end"
            If complianceBuys = WIC.Common.Utilities.PurchaseType.NoComplianceBuys Then sql &= " AND CFI.FOODINSTRUMENTID IS NULL"
            If complianceBuys = WIC.Common.Utilities.PurchaseType.ComplianceBuysOnly Then sql &= " AND CFI.FOODINSTRUMENTID IS NOT NULL"
            If vendorID <> "0" Then sql &= " AND RED.VENDORID = @vendor"
            If Not String.IsNullOrEmpty(strFoodCategoryCd) AndAlso strFoodCategoryCd <> "--" Then sql &= " AND RED.FOODCATEGORYCD = @cat"
            If Not String.IsNullOrEmpty(strFoodSubCategoryCd) AndAlso strFoodSubCategoryCd <> "---" Then sql &= " AND RED.FOODSUBCATEGORYCD = @subcat"
            If Not String.IsNullOrEmpty(participationMonth) Then sql &= " AND FIS.PARTICIPATIONDATE = @month"
            If Not String.IsNullOrEmpty(cardNumber) Then sql &= " AND (RED.CARDNUMBER LIKE @card + '%' OR RED.CARDNUMBER LIKE @cardTrimmed + '%')"
            If Not String.IsNullOrEmpty(upcCode) Then sql &= " AND (RED.UPCCD LIKE @upc + '%' OR RED.UPCCD LIKE @upcTrimmed + '%')"
            If summed AndAlso grouped.Count > 0 Then sql &= " GROUP BY " & String.Join(", ", grouped)
            Dim found As New DataSet()
            found.Tables.Add(New DataTable("Redemption"))
            Try
                Using command As New SqlClient.SqlCommand(sql, CType(DBHelper.DatabaseConnection, SqlClient.SqlConnection))
                    command.Parameters.AddWithValue("@start", startDate.Date)
                    command.Parameters.AddWithValue("@end", endDate.Date)
                    command.Parameters.AddWithValue("@vendor", If(vendorID, "").PadLeft(7, "0"c))
                    command.Parameters.AddWithValue("@cat", If(strFoodCategoryCd, ""))
                    command.Parameters.AddWithValue("@subcat", If(strFoodSubCategoryCd, ""))
                    command.Parameters.AddWithValue("@month", If(participationMonth, ""))
                    command.Parameters.AddWithValue("@card", If(cardNumber, ""))
                    command.Parameters.AddWithValue("@cardTrimmed", If(cardNumber, "").TrimStart("0"c))
                    command.Parameters.AddWithValue("@upc", If(upcCode, ""))
                    command.Parameters.AddWithValue("@upcTrimmed", If(upcCode, "").TrimStart("0"c))
                    Call New SqlClient.SqlDataAdapter(command).Fill(found.Tables(0))
                End Using
            Finally
                DBHelper.DatabaseConnection.Close()
            End Try
            Return found.GetXml()
        End Function

        Private Shared Function RedemptionColumn(ByVal column As WIC.Common.Utilities.EBTQueryColumns) As String
            Select Case column
                Case WIC.Common.Utilities.EBTQueryColumns.CardNumber : Return "RED.CARDNUMBER"
                Case WIC.Common.Utilities.EBTQueryColumns.ClaimAmount : Return "RED.CLAIMAMOUNT"
                Case WIC.Common.Utilities.EBTQueryColumns.ItemCatCode : Return "RED.FOODCATEGORYCD"
                Case WIC.Common.Utilities.EBTQueryColumns.ItemSubCategoryCode : Return "RED.FOODSUBCATEGORYCD"
                Case WIC.Common.Utilities.EBTQueryColumns.PaidAmount : Return "RED.PAIDAMOUNT"
                Case WIC.Common.Utilities.EBTQueryColumns.PurchaseDatetime : Return "RED.PURCHASEDATE"
                Case WIC.Common.Utilities.EBTQueryColumns.RedeemedQuantity : Return "RED.REDEEMEDQUANTITY"
                Case WIC.Common.Utilities.EBTQueryColumns.TradeName : Return "V.TRADENAME"
                Case WIC.Common.Utilities.EBTQueryColumns.UPCCode : Return "RED.UPCCD"
                Case WIC.Common.Utilities.EBTQueryColumns.UPCPackageSizeUnits : Return "RED.UPCPACKAGESIZEUNITS"
                Case WIC.Common.Utilities.EBTQueryColumns.ComplianceBuy : Return "CASE WHEN CFI.FOODINSTRUMENTID IS NULL THEN 'N' ELSE 'Y' END"
                Case WIC.Common.Utilities.EBTQueryColumns.DistItemID : Return "RED.DISTRIBUTIONITEMID"
                Case WIC.Common.Utilities.EBTQueryColumns.Filename : Return "RED.FILENAME"
                Case WIC.Common.Utilities.EBTQueryColumns.FoodInstrumentID : Return "RED.FOODINSTRUMENTID"
                Case WIC.Common.Utilities.EBTQueryColumns.PurchaseDate : Return "CONVERT(varchar(10), RED.PURCHASEDATE, 101)"
                Case WIC.Common.Utilities.EBTQueryColumns.RedItemID : Return "RED.REDEEMEDITEMID"
                Case WIC.Common.Utilities.EBTQueryColumns.TransCode : Return "RED.TRANSACTIONCODE"
                Case WIC.Common.Utilities.EBTQueryColumns.VendorID : Return "RED.VENDORID"
                Case WIC.Common.Utilities.EBTQueryColumns.ParticipationMonth : Return "FIS.PARTICIPATIONDATE"
                Case WIC.Common.Utilities.EBTQueryColumns.ItemDescription : Return "UPC.UpcDESCRIPTION"
                Case WIC.Common.Utilities.EBTQueryColumns.PaidDatetime : Return "FI.PAIDDATE"
                Case WIC.Common.Utilities.EBTQueryColumns.SumPaidAmount : Return "CAST(SUM(RED.PAIDAMOUNT) AS decimal(18,2))"
                Case WIC.Common.Utilities.EBTQueryColumns.SumClaimedAmount : Return "CAST(SUM(RED.CLAIMAMOUNT) AS decimal(18,2))"
                Case WIC.Common.Utilities.EBTQueryColumns.SumRedeemedQty : Return "CAST(SUM(RED.REDEEMEDQUANTITY) AS decimal(18,2))"
                Case WIC.Common.Utilities.EBTQueryColumns.UPCCount : Return "COUNT(RED.UPCCD)"
                Case Else : Return "CAST(SUM(RED.CLAIMAMOUNT) - SUM(RED.PAIDAMOUNT) AS decimal(18,2))"
            End Select
        End Function

        ''' <summary>Send EBT Vendor File (040 frmVendorList): the EBT batch files sent to the processor by 041's vendor file
        ''' export (BatchProcessManager.SendEbtBatchFiles: categories, approved products, then the vendors); its error text.</summary>
        Public Function TransmitEBTVendorFile() As String
            Return New WIC.BatchProcess.BatchProcessManager().SendEbtBatchFiles()
        End Function

        ''' <summary>The e-mail notification list (066 frmNotification), by 059's EBTNotification.</summary>
        Public Function GetEBTNotification() As DataSet
            Dim notifications As New WIC.Vendor.EBTNotification(New WIC.Vendor.dsEBTNotification())
            notifications.LoadEBTNotification()
            Return notifications.DataSet
        End Function

        ''' <summary>The notifications added, changed and deleted (each row's flag) saved, and the list read back.</summary>
        Public Function SaveEBTNotification(ByVal dsXML As String) As DataSet
            Dim sent As New WIC.Vendor.dsEBTNotification()
            sent.ReadXml(New StringReader(dsXML))
            Call New WIC.Vendor.EBTNotification(sent).SaveEBTNotification()
            Return GetEBTNotification()
        End Function

        ''' <summary>The retail items (064 frmManageRetailItems: id, distribution item, description, size, active), by description.</summary>
        Public Function GetRetailItems() As DataTable
            Dim items As New DataTable("RetailItems")
            Try
                DBHelper.FillTable("SELECT RetailItemID, DistributionItemID, Description, Size, Active FROM RetailItems ORDER BY Description", items)
            Finally
                DBHelper.DatabaseConnection.Close()
            End Try
            Return items
        End Function

        ''' <summary>The vendors 064 frmAbove50PercentVendors filters and marks: ids, names, place, store type, peer group,
        ''' corporate parent, annual (WIC) food sales and the above-50% flag, as Above50PercentVendor's columns name them.</summary>
        Public Function GetVendorData() As DataSet
            Dim vendors As New DataTable("Vendors")
            Try
                DBHelper.FillTable("SELECT l.VENDORID AS VendorID, l.STAMPNUMBER AS StampID, l.COUNTYCD AS CountyID, l.CITY AS CityID, " &
                    "l.STORETYPEID AS StoreTypeID, l.PEERGROUP AS PeerGroupID, l.CORPORATEPARENTID AS CorporateParentID, l.TRADENAME AS VendorName, " &
                    "l.NAME AS CountyName, l.CITY AS CityName, l.PHYSICALZIPCODE AS ZIP, st.DESCRIPTION AS StoreTypeDescription, " &
                    "l.PEERGROUPDESCRIPTION AS PeerGroupDescription, l.CORPORATEPARENTNAME AS CorporateParentName, v.ANNUALFOODSALES AS AnnualFoodSales, " &
                    "v.ANNUALWICFOODSALES AS AnnualWicFoodSales, COALESCE(v.Above50PercentVendor, 'N') AS Above50PercentVendor " &
                    "FROM V_VENDORLIST l JOIN VENDOR v ON v.VENDORID = l.VENDORID LEFT JOIN STORETYPE st ON st.STORETYPEID = l.STORETYPEID ORDER BY l.TRADENAME", vendors)
            Finally
                DBHelper.DatabaseConnection.Close()
            End Try
            Dim data As New DataSet()
            data.Tables.Add(vendors)
            Return data
        End Function

        ''' <summary>Sets a vendor's above-50% flag from the Above50PercentVendor.Data the window sends (its VendorID and flag).</summary>
        Public Sub EditVendor(ByVal vendorXml As String)
            Dim doc As New Xml.XmlDocument()
            doc.LoadXml(vendorXml)
            Try
                Using command As New SqlClient.SqlCommand("UPDATE VENDOR SET Above50PercentVendor = @p0, MODIFYUSERID = @p1, MODIFYDTTM = GETDATE() WHERE VENDORID = @p2", CType(DBHelper.DatabaseConnection, SqlClient.SqlConnection))
                    command.Parameters.AddWithValue("@p0", doc.SelectSingleNode("//Above50PercentVendor").InnerText)
                    command.Parameters.AddWithValue("@p1", DBHelper.User)
                    command.Parameters.AddWithValue("@p2", doc.SelectSingleNode("//VendorID").InnerText)
                    If command.Connection.State <> ConnectionState.Open Then command.Connection.Open()
                    command.ExecuteNonQuery()
                End Using
            Finally
                DBHelper.DatabaseConnection.Close()
            End Try
        End Sub

        ''' <summary>The total sanction points of the vendor's violations, as dsViolationAlert's dtViolationCount (036
        ''' ctlEvents.CheckViolationAlert compares it with the sanction point limit).</summary>
        Public Function GetTotalViolations(ByVal vVendorId As String) As String
            Return ViolationAlertData("SELECT COALESCE(SUM(SANCTIONPOINTS), 0) AS TotalSanctionPoints FROM VIOLATION WHERE VENDORID = @vendor", vVendorId, Nothing, "dtViolationCount")
        End Function

        ''' <summary>
        ''' The vendor's violations whose type is of the classification, by occurrence (the last the latest, the one the
        ''' check starts from), with their type and the classification's fines, disqualification lengths and subsequent
        ''' period, as dsViolationAlert's dtViolationAlert (036 ctlEvents.CheckViolationAlert counts them into an alert).
        ''' </summary>
        Public Function GetViolationAlertbyClassification(ByVal vVendorId As String, ByVal vClassificationId As String) As String
            Return ViolationAlertData("SELECT VI.VIOLATIONID AS ViolationId, VI.CATEGORY AS Category, VI.VIOLATIONTYPEID AS ViolationTypeId, " &
                "VI.SANCTIONPOINTS AS VIOLATIONSANCTIONPOINTS, VT.DESCRIPTION AS Description, VT.CLASSIFICATION AS CLASSIFICATION, " &
                "VT.SANCTIONPOINTS AS VIOLATIONTYPESANCTIONPOINTS, CONVERT(varchar(10), VI.OCCURREDDATE, 101) AS OCCURREDDATE, " &
                "COALESCE(VC.FIRSTOCCURRENCEFINEAMOUNT, 0) AS FirstOCCURRENCEFINEAMOUNT, COALESCE(VC.FIRSTOCCURRENCEDISQLENGTH, 0) AS FirstOCCURRENCEDISQLENGTH, " &
                "COALESCE(VC.SUBSEQUENTPERIOD, 0) AS SubsequentPeriod, COALESCE(VC.SECONDOCCURRENCEFINEAMOUNT, 0) AS SecondOCCURRENCEFINEAMOUNT, " &
                "COALESCE(VC.SECONDOCCURRENCEDISQLENGTH, 0) AS SecondOCCURRENCEDISQLENGTH, COALESCE(VC.THIRDOCCURRENCEFINEAMOUNT, 0) AS ThirdOCCURRENCEFINEAMOUNT, " &
                "COALESCE(VC.THIRDOCCURRENCEDISQLENGTH, 0) AS ThirdOCCURRENCEDISQLENGTH FROM VIOLATION VI " &
                "JOIN VIOLATIONTYPE VT ON VT.CATEGORY = VI.CATEGORY AND VT.VIOLATIONTYPEID = VI.VIOLATIONTYPEID " &
                "JOIN VIOLATIONCLASSIFICATION VC ON VC.VIOLATIONCLASSIFICATION = VT.CLASSIFICATION " &
                "WHERE VI.VENDORID = @vendor AND VT.CLASSIFICATION = @class AND VI.OCCURREDDATE IS NOT NULL ORDER BY VI.OCCURREDDATE, VI.VIOLATIONID",
                vVendorId, vClassificationId, "dtViolationAlert")
        End Function

        Private Function ViolationAlertData(ByVal sql As String, ByVal vendorId As String, ByVal classification As String, ByVal table As String) As String
            Dim data As New WIC.Vendor.dsViolationAlert()
            Try
                Using command As New SqlClient.SqlCommand(sql, CType(DBHelper.DatabaseConnection, SqlClient.SqlConnection))
                    command.Parameters.AddWithValue("@vendor", If(vendorId, ""))
                    command.Parameters.AddWithValue("@class", If(classification, ""))
                    Call New SqlClient.SqlDataAdapter(command).Fill(data.Tables(table))
                End Using
            Finally
                DBHelper.DatabaseConnection.Close()
            End Try
            Return data.GetXml()
        End Function

        Private Shared Function List(ByVal values() As Integer) As String
            If values Is Nothing Then Return Nothing
            Return String.Join(",", values)
        End Function

        ''' <summary>The compliance buy investigator of an id (064 frmCompleteComplianceBuy reads the Name of the investigator of
        ''' a returned buy's first check): the vendor manager's investigators, that one's row.</summary>
        Public Function GetComplianceBuyInvestigatorByID(ByVal InvestigatorID As Integer) As DataTable
            Dim investigators As DataTable = New WIC.Vendor.VendorManager().GetComplianceBuyInvestigators()
            Dim investigator As DataTable = investigators.Clone()
            For Each row As DataRow In investigators.Select("ComplianceBuyInvestigatorID = " & InvestigatorID)
                investigator.ImportRow(row)
            Next
            Return investigator
        End Function

        ''' <summary>A SNAP action (064 frmSnap) saved by the vendor manager's SaveVendorEventSNAP, a Sub: answers the event saved,
        ''' which 057's VendorInfo.SaveVendorEventSNAP reads back into its event.</summary>
        Public Function SaveVendorEventSNAP(ByVal xmlVendorEvent As WIC.Vendor.VendorEvent, ByVal xmlVendorEventSNAP As WIC.Vendor.VendorEventSNAP) As WIC.Vendor.VendorEvent
            Call New WIC.Vendor.VendorManager().SaveVendorEventSNAP(xmlVendorEvent, xmlVendorEventSNAP)
            Return xmlVendorEvent
        End Function

        ''' <summary>The whole-month vendor reports (040 frmVendorReports), each by its 059 report class for the month sent (its
        ''' month as CCYYMM, and as first and last day where the class reads dates): the class's report data.</summary>
        Public Function GetFIRedeemed5DollarMaxReportData(ByVal invokedFrom As WIC.Common.InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer) As WIC.Reporting.ReportData
            Return New WIC.Vendor.FIRedeemed5DollarMax() With {.InvokedFrom = invokedFrom, .SelectedYearMonth = YearMonth(selectedMonth, selectedYear)}.GetReportData()
        End Function

        Public Function GetFIRedeemed85PercentMaxReportData(ByVal invokedFrom As WIC.Common.InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer) As WIC.Reporting.ReportData
            Return New WIC.Vendor.FIRedeemed85PercentMax() With {.InvokedFrom = invokedFrom, .SelectedYearMonth = YearMonth(selectedMonth, selectedYear)}.GetReportData()
        End Function

        Public Function GetVendorAvgMorePeerGroupAvgReportData(ByVal invokedFrom As WIC.Common.InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer) As WIC.Reporting.ReportData
            Return New WIC.Vendor.VendorAvgMorePeerGroupAvg() With {.InvokedFrom = invokedFrom, .SelectedYearMonth = YearMonth(selectedMonth, selectedYear)}.GetReportData()
        End Function

        Public Function GetVendorActivitySummaryReportData(ByVal invokedFrom As WIC.Common.InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer) As WIC.Reporting.ReportData
            Return New WIC.Vendor.VendorActivitySummary() With {.InvokedFrom = invokedFrom, .SelectedYearMonth = YearMonth(selectedMonth, selectedYear)}.GetReportData()
        End Function

        Public Function GetHighCostFoodInstrumentsReportData(ByVal invokedFrom As WIC.Common.InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer) As WIC.Reporting.ReportData
            Return New WIC.Vendor.HighCostFoodInstruments() With {.InvokedFrom = invokedFrom, .SelectedYearMonth = YearMonth(selectedMonth, selectedYear), .StartDate = FirstDay(selectedMonth, selectedYear), .EndDate = LastDay(selectedMonth, selectedYear)}.GetReportData()
        End Function

        Public Function GetHighCostVendorSummaryByVendorReportData(ByVal invokedFrom As WIC.Common.InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer) As WIC.Reporting.ReportData
            Return New WIC.Vendor.HighCostVendorSummaryByVendor() With {.InvokedFrom = invokedFrom, .SelectedYearMonth = YearMonth(selectedMonth, selectedYear), .StartDate = FirstDay(selectedMonth, selectedYear), .EndDate = LastDay(selectedMonth, selectedYear)}.GetReportData()
        End Function

        Public Function GetHighCostVendorSummaryByFITypeReportData(ByVal invokedFrom As WIC.Common.InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer) As WIC.Reporting.ReportData
            Return New WIC.Vendor.HighCostVendorSummaryByFIType() With {.InvokedFrom = invokedFrom, .SelectedYearMonth = YearMonth(selectedMonth, selectedYear), .StartDate = FirstDay(selectedMonth, selectedYear), .EndDate = LastDay(selectedMonth, selectedYear)}.GetReportData()
        End Function

        Public Function GetVendorErrorAnalysisReportData(ByVal invokedFrom As WIC.Common.InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer) As WIC.Reporting.ReportData
            Return New WIC.Vendor.VendorErrorAnalysis() With {.InvokedFrom = invokedFrom, .SelectedYearMonth = YearMonth(selectedMonth, selectedYear), .StartDate = FirstDay(selectedMonth, selectedYear), .EndDate = LastDay(selectedMonth, selectedYear)}.GetReportData()
        End Function

        Public Function GetSmallVolumeVendorReportData(ByVal invokedFrom As WIC.Common.InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer) As WIC.Reporting.ReportData
            Return New WIC.Vendor.SmallVolumeVendors() With {.InvokedFrom = invokedFrom, .SelectedYearMonth = YearMonth(selectedMonth, selectedYear), .StartDate = FirstDay(selectedMonth, selectedYear), .EndDate = LastDay(selectedMonth, selectedYear)}.GetReportData()
        End Function

        Public Function GetOverchargesReportData(ByVal invokedFrom As WIC.Common.InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer) As WIC.Reporting.ReportData
            Return New WIC.Vendor.Overcharges() With {.InvokedFrom = invokedFrom, .SelectedYearMonth = YearMonth(selectedMonth, selectedYear), .StartDate = FirstDay(selectedMonth, selectedYear), .EndDate = LastDay(selectedMonth, selectedYear)}.GetReportData()
        End Function

        Public Function GetPercentageOfIncreaseInFIOverPrevMonthRedReportData(ByVal invokedFrom As WIC.Common.InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer) As WIC.Reporting.ReportData
            Return New WIC.Vendor.PercentageOfIncreaseInFIOverPrevMonthRed() With {.InvokedFrom = invokedFrom, .SelectedYearMonth = YearMonth(selectedMonth, selectedYear), .StartDate = FirstDay(selectedMonth, selectedYear), .EndDate = LastDay(selectedMonth, selectedYear)}.GetReportData()
        End Function

        Public Function GetLowVarianceVendorSummaryReportData(ByVal invokedFrom As WIC.Common.InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer) As WIC.Reporting.ReportData
            Return New WIC.Vendor.LowVarianceVendorSummary() With {.InvokedFrom = invokedFrom, .SelectedYearMonth = YearMonth(selectedMonth, selectedYear), .StartDate = FirstDay(selectedMonth, selectedYear), .EndDate = LastDay(selectedMonth, selectedYear)}.GetReportData()
        End Function

        Public Function GetPrepaymentEditCostSavingReportData(ByVal invokedFrom As WIC.Common.InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer) As WIC.Reporting.ReportData
            Return New WIC.Vendor.PrepaymentEditCostSaving() With {.InvokedFrom = invokedFrom, .SelectedYearMonth = YearMonth(selectedMonth, selectedYear), .StartDate = FirstDay(selectedMonth, selectedYear), .EndDate = LastDay(selectedMonth, selectedYear)}.GetReportData()
        End Function

        Public Function RandomFITypeSampleReportData(ByVal invokedFrom As WIC.Common.InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer) As WIC.Reporting.ReportData
            Return New WIC.Vendor.RandomFISample() With {.InvokedFrom = invokedFrom}.GetReportData(CStr(selectedMonth).PadLeft(2, "0"c), CStr(selectedYear), String.Empty)
        End Function

        Public Function GetFoodDistributionItemsPricesReportData() As WIC.Reporting.ReportData
            Return New WIC.Vendor.FoodDistItemsAvgMaxPrices().GetReportData()
        End Function

        Public Function GetLargeNumberFIRedeemedOutsideAreaReportData(ByVal invokedFrom As WIC.Common.InvokedFromTypeEnum, ByVal startdate As String, ByVal endDate As String) As WIC.Reporting.ReportData
            Return New WIC.Vendor.LargeNumberFIRedeemedOutsideArea() With {.InvokedFrom = invokedFrom, .StartDate = startdate, .EndDate = endDate}.GetReportData()
        End Function

        Public Function VendorsWithNoActivityReportData(ByVal invokedFrom As WIC.Common.InvokedFromTypeEnum, ByVal BeginDate As Date, ByVal EndDate As Date, ByVal userName As String) As WIC.Reporting.ReportData
            Return New WIC.Vendor.VendorsWithNoActivity() With {.InvokedFrom = invokedFrom}.GetReportData(BeginDate.ToString("MM/dd/yyyy"), EndDate.ToString("MM/dd/yyyy"), userName)
        End Function

        Public Function GetEstablishVendorPeerGroupsReportData(ByVal invokedFrom As WIC.Common.InvokedFromTypeEnum, ByVal FIType As String, ByVal selectedMonth As Integer, ByVal selectedYear As Integer) As WIC.Reporting.ReportData
            Return New WIC.Vendor.EstablishVendorPeerGroups() With {.InvokedFrom = invokedFrom, .FIType = FIType, .SelectedYearMonth = YearMonth(selectedMonth, selectedYear), .StartDate = FirstDay(selectedMonth, selectedYear), .EndDate = LastDay(selectedMonth, selectedYear)}.GetReportData()
        End Function

        Private Shared Function YearMonth(ByVal month As Integer, ByVal year As Integer) As String
            Return (year * 100 + month).ToString()
        End Function

        Private Shared Function FirstDay(ByVal month As Integer, ByVal year As Integer) As String
            Return New Date(year, month, 1).ToString("MM/dd/yyyy")
        End Function

        Private Shared Function LastDay(ByVal month As Integer, ByVal year As Integer) As String
            Return New Date(year, month, Date.DaysInMonth(year, month)).ToString("MM/dd/yyyy")
        End Function

    End Class

End Namespace
