' WicServicesStandIn: a plain stand-in of the central web services server for this project's runs and tests.
' Operations.VendorServices: operations of the vendor service that neither 057's VendorService nor 059's VendorManager
' holds, written from their callers (the vendor windows of 040, 036 and 064, the reference utility's 066), doing their
' work on the central database through the vendor manager and 059's violation type, monitor area and notification
' classes; the corporate parents' list (064 frmCorporateParents) from V_CORPORATEPARENT, the vendors EBT Redemption
' Data picks from, the retail items (064 frmManageRetailItems) and the vendors' above-50% flags (064 frmAbove50PercentVendors).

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

        ''' <summary>The vendors EBT Redemption Data picks from (064 frmEBTRedemption binds VendorID and TradeName), by name.</summary>
        Public Function GetRedemptionVendors() As DataSet
            Dim vendors As New WIC.Vendor.dsEBTRedemption
            Try
                DBHelper.FillTable("SELECT VENDORID AS VendorID, TRADENAME AS TradeName FROM VENDOR ORDER BY TRADENAME", vendors.Tables("Vendor"))
            Finally
                DBHelper.DatabaseConnection.Close()
            End Try
            Return vendors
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

        Private Shared Function List(ByVal values() As Integer) As String
            If values Is Nothing Then Return Nothing
            Return String.Join(",", values)
        End Function

    End Class

End Namespace
