' Reads and writes wholesaler and vendor data for the vendor manager: wholesaler lists and their
' types, vendors tied to a wholesaler, the other programs a vendor serves, the VendorInfo
' aggregate, its application-wizard form, and a fiscal-year redemption history. Every public
' method does its database work through the shared DBHelper, rethrows any exception, and in its
' Finally block closes DBHelper's connection only when no transaction is open, so a caller's
' transaction keeps its connection. SaveVendorInfo writes each section, replaces each association
' list by deleting the vendor's rows and re-inserting the survivors, then reloads everything
' through GetVendorInfo. GetRedemptionHistory pads the database rows with empty months and adds
' running totals.
Imports WIC.Utilities
Imports WIC.Vendor.Mapping
Imports WIC.Vendor.BusinessObjects
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common.Utilities
Imports WIC.Common

Partial Public Class VendorManager
    Inherits BusinessManagerBase

    ''' <summary>
    ''' Used as the first-table index of a DataSet, the first entry of the price list collection and
    ''' the start index of the year substring.
    ''' </summary>
    Private Const ZERO As Integer = 0
    ''' <summary>
    ''' Pad width for the month part of a YYYYMM key, so month 7 becomes "07".
    ''' </summary>
    Private Const TWO As Integer = 2

    ' This routine gets all the wholesalers from the database 
    Public Function GetWholesalers(ByVal type As Integer) As Wholesalers
        ' A type of 0 loads every wholesaler through the mapping search; any other value joins
        ' WholesalerType and keeps only wholesalers carrying that type, mapping each row by hand.
        Dim wholesalerList As New Wholesalers
        ' Replaced by a fresh instance for each row, so every list entry is a separate object.
        Dim aWholesaler As New Wholesaler
        Dim oFilters As New Filters
        Dim sSQL As String
        Dim ds As DataSet

        Try

            ' Zero is the "all types" value, the same convention GetVendorsForWholesalerByType
            ' uses.
            If type = 0 Then
                DBHelper.Search(WholesalerMapping.GetMappings(), wholesalerList)
            Else
                ' The type is an Integer, so the concatenated text is only digits, e.g. type 3
                ' ends the query with "WHERE wt.WholesalerType = 3".
                sSQL = "SELECT * FROM Wholesaler w INNER JOIN WholesalerType wt ON w.WholesalerID = wt.WholesalerID WHERE wt.WholesalerType = " & type & ""
                ds = DBHelper.ExecuteDataSet(sSQL)
                ' A missing DataSet or an empty first table leaves the list empty rather than
                ' failing.
                If Not ds Is Nothing Then
                    If ds.Tables(ZERO).Rows.Count > 0 Then
                        For Each row As DataRow In ds.Tables(ZERO).Rows
                            aWholesaler = New Wholesaler
                            ' Read without a DBNull check because the inner join matches on
                            ' WholesalerID, so a returned row has a value there.
                            aWholesaler.WholesalerId = CInt(row("WholesalerID"))
                            ' Each optional column is copied only when it holds data; a DBNull
                            ' leaves the property at whatever default Wholesaler gives it.
                            If Not IsDBNull(row("Name")) Then
                                aWholesaler.Name = CStr(row("Name"))
                            End If
                            If Not IsDBNull(row("Address1")) Then
                                aWholesaler.Address1 = CStr(row("Address1"))
                            End If
                            If Not IsDBNull(row("Address2")) Then
                                aWholesaler.Address2 = CStr(row("Address2"))
                            End If
                            If Not IsDBNull(row("City")) Then
                                aWholesaler.City = CStr(row("City"))
                            End If
                            If Not IsDBNull(row("StateCd")) Then
                                aWholesaler.StateCode = CStr(row("StateCd"))
                            End If
                            If Not IsDBNull(row("ZipCode")) Then
                                aWholesaler.ZipCode = CStr(row("ZipCode"))
                            End If
                            If Not IsDBNull(row("Telephone")) Then
                                aWholesaler.Telephone = CStr(row("Telephone"))
                            End If
                            If Not IsDBNull(row("ContactTitle")) Then
                                aWholesaler.ContactTitle = CStr(row("ContactTitle"))
                            End If
                            If Not IsDBNull(row("ContactSalutation")) Then
                                aWholesaler.ContactSalutation = CStr(row("ContactSalutation"))
                            End If
                            If Not IsDBNull(row("ContactFirstName")) Then
                                aWholesaler.ContactFirstName = CStr(row("ContactFirstName"))
                            End If
                            If Not IsDBNull(row("ContactLastName")) Then
                                aWholesaler.ContactLastName = CStr(row("ContactLastName"))
                            End If
                            If Not IsDBNull(row("LicenseNumber")) Then
                                aWholesaler.LicenseNumber = CStr(row("LicenseNumber"))
                            End If
                            If Not IsDBNull(row("UpdateRecord")) Then
                                aWholesaler.UpdateRecordCode = CStr(row("UpdateRecord"))
                            End If
                            If Not IsDBNull(row("CreateUserId")) Then
                                aWholesaler.CreateUserId = CStr(row("CreateUserId"))
                            End If
                            If Not IsDBNull(row("CreateDttm")) Then
                                ' CDate converts the stored value to a Date; the same holds for
                                ' ModifyDttm below.
                                aWholesaler.CreateDate = CDate(row("CreateDttm"))
                            End If
                            If Not IsDBNull(row("ModifyUserId")) Then
                                aWholesaler.ModifyUserId = CStr(row("ModifyUserId"))
                            End If
                            If Not IsDBNull(row("ModifyDttm")) Then
                                aWholesaler.ModifyDate = CDate(row("ModifyDttm"))
                            End If
                            wholesalerList.Add(aWholesaler)
                        Next
                    End If
                End If
            End If

            ' Returned inside Try so the Finally block still runs and closes the connection after
            ' the list is built.
            Return wholesalerList
        Catch ex As Exception
            Throw ex
        Finally
            ' The connection close that follows is skipped inside a transaction, so a caller
            ' running several operations in one transaction keeps its connection.
            oFilters = Nothing
            ' We need to insure that our connection gets closed when it is not needed anymore.
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
        End Try

    End Function

    ''' <summary>
    ''' Returns the raw WholesalerId and WholesalerType pairs, one row per WholesalerType row, so a
    ''' wholesaler with several types shows up once for each.
    ''' </summary>
    Public Function GetWholesalerTypes() As DataSet
        Dim ds As DataSet
        Try
            Dim sSQL As String = "SELECT WholesalerId, WholesalerType FROM WholesalerType "
            ds = DBHelper.ExecuteDataSet(sSQL)
            Return ds
        Catch ex As Exception
            Throw ex
        Finally
            ' We need to insure that our connection gets closed when it is not needed anymore.
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
        End Try

    End Function

    ''' <summary>
    ''' Get the wholesaler types allowed for the wholesalerID passed in.
    ''' </summary>
    ''' <param name="wholesalerID"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetWholesalerTypesForWholesaler(ByVal wholesalerID As Integer) As DataSet
        Dim ds As DataSet
        Try
            ' Same columns as GetWholesalerTypes but limited to one wholesaler; an id with no
            ' types gives an empty table.
            Dim sSQL As String = "SELECT WholesalerId, WholesalerType FROM WholesalerType WHERE WholesalerID = " & wholesalerID
            ds = DBHelper.ExecuteDataSet(sSQL)
            Return ds
        Catch ex As Exception
            Throw ex
        Finally
            ' We need to insure that our connection gets closed when it is not needed anymore.
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
        End Try

    End Function

    ''' <summary>
    ''' Finds vendors that use a wholesaler in a given role: 1 grocery, 2 pharmacy, 3 formula, 4
    ''' milk, and 0 any of the four. For type 4 and id 17 the query becomes "SELECT * FROM Vendor v
    ''' Where v.MilkWholesalerID = 17".
    ''' </summary>
    Public Function GetVendorsForWholesalerByType(ByVal wholesalerType As Integer, ByVal wholesalerID As Integer) As DataSet
        Dim ds As New DataSet
        Try
            ' The inner Try rethrows, and the outer Finally closes the connection whether the
            ' query worked or not.
            Try
                ' Changing this to work based on the wholesaler type
                Dim sSQL As String = "SELECT * FROM Vendor v "

                ' With type 0 a vendor matches if the wholesaler fills any one of its four role
                ' columns, so each vendor is returned once even when it uses the wholesaler in
                ' several roles.
                If wholesalerType = 0 Then
                    sSQL &= "Where v.GrocerySupplierID = " &
                       wholesalerID.ToString &
                       " or v.MilkWholesalerID = " &
                       wholesalerID.ToString &
                       " or v.PharmacyWholesalerID = " &
                       wholesalerID.ToString &
                       " or v.FormulaWholesalerID = " &
                       wholesalerID.ToString
                Else
                    ' Any type outside 1 to 4 adds no WHERE clause, so the query returns every
                    ' vendor.
                    Select Case wholesalerType
                        Case 1
                            sSQL &= "Where v.GrocerySupplierID = " & wholesalerID.ToString
                        Case 4
                            sSQL &= "Where v.MilkWholesalerID = " & wholesalerID.ToString
                        Case 2
                            sSQL &= "Where v.PharmacyWholesalerID = " & wholesalerID.ToString
                        Case 3
                            sSQL &= "Where v.FormulaWholesalerID = " & wholesalerID.ToString
                        Case Else

                    End Select
                End If

                ds = DBHelper.ExecuteDataSet(sSQL)
                Return ds
            Catch ex As Exception
                Throw ex
            End Try
        Finally
            ' We need to insure that our connection gets closed when it is not needed anymore.
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
        End Try
    End Function

    ''' <summary>
    ''' Fetch all other WIC programs served.
    ''' </summary>
    ''' <returns>other wic programs collection</returns>
    ''' <remarks></remarks>
    Public Function GetAvailableWicPrograms(ByVal onlyActive As Boolean) As OtherWicPrograms

        ' With onlyActive the search adds an IsActive = True filter; otherwise every program row
        ' is returned.
        Dim oFilters As New Filters
        Dim availablePrograms As New OtherWicPrograms

        Try
            'Load other WIC programs served
            If onlyActive Then
                oFilters.Add(New Filter("IsActive", OperatorType.Equal, True), ComparerType.And_)
                DBHelper.Search(OtherWicProgramMapping.GetMappings, availablePrograms, oFilters)
                Return availablePrograms
            Else
                DBHelper.Search(OtherWicProgramMapping.GetMappings, availablePrograms)
                Return availablePrograms
            End If
        Catch ex As Exception
            Throw ex
        Finally
            ' We need to insure that our connection gets closed when it is not needed anymore.
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
        End Try

    End Function

    ''' <summary>
    ''' Loads the vendor first because the corporate parent lookup needs its CorporateParentId;
    ''' later calls read the id back from the loaded vendor rather than the argument.
    ''' </summary>
    Public Function GetVendorInfo(ByVal vendorId As String) As VendorInfo
        Dim vendorDetails As New VendorInfo
        Try
            '1. Get the Vendor
            vendorDetails.Vendor = GetVendor(vendorId)
            '2. Get the other WIC programs 
            vendorDetails.OtherWicProgramsServedListItems = GetOtherWicProgramsServed(vendorId)
            '5. Get Vendor Clinic Association 
            vendorDetails.VendorClinics = GetVendorClinicAssociation(vendorId)
            '6. Get Vendor Store Hours 
            vendorDetails.StoreHours = GetStoreHours(vendorId)
            '3. Get the CorporateParent 
            vendorDetails.CorporateParent = GetCorporateParent(vendorDetails.Vendor.CorporateParentId)
            'Get the LA's for the Vendor
            vendorDetails.VendorAgencies = GetVendorAgencies(vendorDetails.Vendor.VendorId)
            ' Passes Nothing as the second argument of GetVendorEvents.
            vendorDetails.VendorEvents = GetVendorEvents(vendorDetails.Vendor.VendorId, Nothing)
            vendorDetails.VendorNotes = GetVendorNotes(vendorDetails.Vendor.VendorId)
            Return vendorDetails
        Catch ex As Exception
            Throw ex
        Finally
            ' We need to insure that our connection gets closed when it is not needed anymore.
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
        End Try
    End Function

    ''' <summary>
    ''' Builds a VendorInfo from wizard data keyed by a follow-up activity id. CInt throws on text
    ''' that is not a whole number, before any database call.
    ''' </summary>
    Public Function GetAppWizardVendorInfo(ByVal followupActivityId As String) As VendorInfo
        Dim appVendorInfo As New VendorInfo

        Try
            Dim wizardVendor As AppVendor
            Dim owner As AppOwner
            Dim owners As AppOwners
            Dim oFilters As Filters

            wizardVendor = New AppVendor()
            wizardVendor.FollowUpActivityId = CInt(followupActivityId)
            ' Loads the wizard vendor by its FollowUpActivityId, then gives it an empty
            ' addresses-and-contacts set before copying it into the result as a Vendor_App.
            DBHelper.Load(wizardVendor)
            wizardVendor.AddressesAndContacts = New WIC.Utilities.dsAddressesAndContacts
            appVendorInfo.Vendor = CType(wizardVendor.Copy(), Vendor_App)
            wizardVendor = Nothing

            owner = New AppOwner
            owners = New AppOwners

            ' Fetch all the Owner's associated with this Vendor Business
            oFilters = New Filters
            ' Filters on the original string value, not the converted integer.
            oFilters.Add(New Filter("FollowUpActivityId", OperatorType.Equal, followupActivityId), ComparerType.And_)
            ' The owner instance supplies only the field mappings; the For Each below reuses the
            ' same variable for each found owner.
            DBHelper.Search(owner.FieldMappings, owners, oFilters)
            For Each owner In owners
                ' Each owner found for the activity is appended to the result's Owners collection.
                appVendorInfo.Owners.Add(owner)
            Next
            owners = Nothing
            Return appVendorInfo
        Catch ex As Exception
            Throw ex
        Finally
            ' We need to insure that our connection gets closed when it is not needed anymore.
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
        End Try
    End Function

    ''' <summary>
    ''' Save All the Vendor related data.
    ''' This method will capture all the changes done by the user in the Vendor General, Other Programs Served,
    ''' Vendor Clinic Association and Vendor Store Hours sections and save them.
    ''' </summary>
    ''' <param name="vendorInfo"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function SaveVendorInfo(ByVal vendorInfo As VendorInfo) As VendorInfo

        ' Sections are written in order: vendor, store hours, other programs, agencies, clinics,
        ' price list. The association lists use the vendor's VendorId, so a VendorInfo with
        ' association data needs a Vendor.
        Try
            'Save the Vendor 
            If Not vendorInfo.Vendor Is Nothing Then
                SaveVendor_App(vendorInfo.Vendor)
            End If

            'Save the Store Hours
            If Not vendorInfo.StoreHours Is Nothing AndAlso vendorInfo.StoreHours.PropertyValuesHaveChanged() Then
                If vendorInfo.StoreHours.VendorId Is Nothing OrElse vendorInfo.StoreHours.VendorId.Length = 0 Then
                    vendorInfo.StoreHours.VendorId = vendorInfo.Vendor.VendorId
                End If
                DBHelper.Save(vendorInfo.StoreHours)
            End If

            'Save the Other Wic Programs

            If Not vendorInfo.OtherWicProgramsServedListItems Is Nothing AndAlso vendorInfo.OtherWicProgramsServedListItems.Count > 0 Then
                Dim otherWicPrgSrvdLstIt As OtherWicProgramsServedListItem
                Dim otherPrgServed As OtherWicProgramsServedListItem
                ' Remove any deleted items
                For index As Integer = vendorInfo.OtherWicProgramsServedListItems.Count - 1 To 0 Step -1
                    If vendorInfo.OtherWicProgramsServedListItems(index).Deleted Then
                        vendorInfo.OtherWicProgramsServedListItems.RemoveAt(index)
                    End If
                Next

                ' Every existing row for the vendor is deleted and the remaining items are written
                ' back. An empty list on entry skips this block so stored rows stay; a list whose
                ' items were all flagged Deleted passes the count check and clears them. Quotes
                ' are doubled, so an id O'Neil is written as 'O''Neil'.
                DBHelper.ExecuteNonQuery("delete from OTHERWICPROGRAMSERVED where vendorid='" & Replace(vendorInfo.Vendor.VendorId, "'", "''") & "'")

                For Each otherWicPrgSrvdLstIt In vendorInfo.OtherWicProgramsServedListItems
                    ' A fresh object with only the key fields is saved for each kept item, so each
                    ' one is written as a new row after the delete.
                    otherPrgServed = New OtherWicProgramsServedListItem
                    otherPrgServed.OtherProgramId = otherWicPrgSrvdLstIt.OtherProgramId
                    ' Takes the vendor id from each item, not from vendorInfo.Vendor.
                    otherPrgServed.VendorId = otherWicPrgSrvdLstIt.VendorId
                    DBHelper.Save(otherPrgServed)
                Next
                otherPrgServed = Nothing
            End If
            'Save the VendorAgencies
            If Not vendorInfo.VendorAgencies Is Nothing AndAlso vendorInfo.VendorAgencies.Count > 0 Then
                ' Remove any deleted items
                For index As Integer = vendorInfo.VendorAgencies.Count - 1 To 0 Step -1
                    If vendorInfo.VendorAgencies(index).Deleted Then
                        vendorInfo.VendorAgencies.RemoveAt(index)
                    End If
                Next
                ' As this class is calculated, you cannot really use it to save these, so need to take the
                ' properties off of it for saving
                DBHelper.ExecuteNonQuery("delete from VENDORLAASSOCIATION where vendorid='" & Replace(vendorInfo.Vendor.VendorId, "'", "''") & "'")

                For Each vendorAgencyListItem As VendorAgency In vendorInfo.VendorAgencies
                    Dim vendAgency As New VendorAgency
                    vendAgency.AgencyId = vendorAgencyListItem.AgencyId
                    vendAgency.VendorId = vendorAgencyListItem.VendorId
                    ' The primary-agency flag is the only field copied beyond the two keys.
                    vendAgency.IsPrimaryAgency = vendorAgencyListItem.IsPrimaryAgency
                    DBHelper.Save(vendAgency)
                Next
            End If

            ' Save the Vendor's clinic association list
            If Not vendorInfo.VendorClinics Is Nothing AndAlso vendorInfo.VendorClinics.Count > 0 Then
                ' Remove any deleted items
                For index As Integer = vendorInfo.VendorClinics.Count - 1 To 0 Step -1
                    If vendorInfo.VendorClinics(index).Deleted Then
                        vendorInfo.VendorClinics.RemoveAt(index)
                    End If
                Next

                ' As this class is calculated, you cannot really use it to save these, so need to take the
                ' properties off of it for saving
                DBHelper.ExecuteNonQuery("delete from vendorssassociation where vendorid='" & Replace(vendorInfo.Vendor.VendorId, "'", "''") & "'")

                For Each vendorClinicAssociationListItem As VendorClinicAssociation In vendorInfo.VendorClinics
                    Dim vendServicesiteAssoc As New VendorClinicAssociation
                    vendServicesiteAssoc.ServiceSiteId = vendorClinicAssociationListItem.ServiceSiteId
                    vendServicesiteAssoc.VendorId = vendorClinicAssociationListItem.VendorId
                    vendServicesiteAssoc.AgencyId = vendorClinicAssociationListItem.AgencyId
                    DBHelper.Save(vendServicesiteAssoc)
                Next
            End If

            ' Save the details of Vendor's Itemized price list
            If Not vendorInfo.VendorPriceListItems Is Nothing AndAlso vendorInfo.VendorPriceListItems.Count > 0 Then
                Dim vendorPriceListItem As VendorFoodPriceListItem
                ' Only the first price list entry is saved; its PriceListDate applies to every
                ' item in it.
                If vendorInfo.VendorPriceListItems(ZERO).VendorSurveyPriceListItems.Count > 0 Then
                    For Each vendorPriceListItem In vendorInfo.VendorPriceListItems(ZERO).VendorSurveyPriceListItems
                        Dim priceRecord As New VendorPrice
                        priceRecord.VendorId = vendorInfo.Vendor.VendorId
                        priceRecord.DistributionItemId = vendorPriceListItem.DistributionItemId
                        priceRecord.PriceListDate = vendorInfo.VendorPriceListItems(ZERO).PriceListDate
                        ' Loads any existing price row for this vendor, item and date so that
                        ' saving overwrites it with the new price and inclusion flag instead of
                        ' leaving its other fields blank.
                        DBHelper.Load(priceRecord)
                        priceRecord.VendorPrice = vendorPriceListItem.VendorPrice
                        priceRecord.IsIncludedInAvg = vendorPriceListItem.IsIncludedInAverage
                        DBHelper.Save(priceRecord)
                    Next
                End If
            End If

            ' Reloads the whole aggregate so the caller gets what the database now holds,
            ' including removals made by the delete-and-reinsert steps.
            vendorInfo = GetVendorInfo(vendorInfo.Vendor.VendorId)
            Return vendorInfo

        Catch ex As Exception
            Throw ex
        Finally
            ' We need to insure that our connection gets closed when it is not needed anymore.
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then _
                DBHelper.DatabaseConnection.Close()
        End Try
    End Function

    ''' <summary>
    ''' Builds the results for the Redemption History tab on the Vendor screen.
    ''' </summary>
    ''' <param name="vendorId"></param>
    ''' <param name="fiscalYear"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetRedemptionHistory(ByVal vendorId As String, Optional fiscalYear As Integer = Nothing) As RedemptionHistoryItems
        ' Returns one record per month of the fiscal year, padding months with no database row.
        Dim historyItems As New RedemptionHistoryItems()
        Dim fillerHistoryItems As New RedemptionHistoryItems()      'fills in items not returned by the database
        Dim strOpeningMonthYear, strClosingMonthYear As String
        Dim oFilters As New Filters

        ' Running totals of instrument amount and count, accumulated in month order further down.
        Dim checkAmountTotal As Decimal = 0.00
        Dim checksCountTotal As Decimal = 0.00

        Try

            ' An Integer compared with Nothing is compared with 0, so omitting fiscalYear or
            ' passing 0 both use the current fiscal year.
            If fiscalYear = Nothing Then
                fiscalYear = GetCurrentFiscalYear()
            End If

            ' The window runs from the start month of the previous calendar year to the end month
            ' of the fiscal year. If FiscalYearStartMonth were "10" and FiscalYearEndMonth "09",
            ' fiscal year 2020 would span "201910" to "202009".
            Dim backOneYear = fiscalYear - 1
            strOpeningMonthYear = backOneYear.ToString & FiscalYearStartMonth
            strClosingMonthYear = fiscalYear.ToString & FiscalYearEndMonth

            oFilters.Add(New Filter("VendorId", OperatorType.Equal, vendorId), ComparerType.And_)
            oFilters.Add(New Filter("MonthYearOfRedemption", OperatorType.GreaterThanOrEqual, strOpeningMonthYear), ComparerType.And_)
            ' The bounds are YYYYMM strings of fixed width, so text order matches time order for
            ' the range filter.
            oFilters.Add(New Filter("MonthYearOfRedemption", OperatorType.LessThanOrEqual, strClosingMonthYear), ComparerType.And_)
            DBHelper.Search(RedemptionHistoryItemMapping.GetMappings, historyItems, oFilters)

            'Get the first months of data
            For index As Integer = Convert.ToInt16(FiscalYearStartMonth) To 12
                Dim foundItem As Boolean = False
                For Each item As RedemptionHistoryItem In historyItems
                    ' Builds the YYYYMM key for this month, e.g. year 2019 month 7 gives "201907",
                    ' and scans the fetched rows for it.
                    If ((fiscalYear - 1).ToString.PadLeft(4, "0") & index.ToString.PadLeft(TWO, "0")) = item.MonthYearOfRedemption Then
                        foundItem = True
                        Exit For
                    End If
                Next
                If foundItem = False Then
                    'create the missing record
                    Dim addItem As New RedemptionHistoryItem()
                    ' A filler record carries only its month key, so its counts and amounts keep
                    ' their defaults.
                    addItem.MonthYearOfRedemption = (fiscalYear - 1).ToString.PadLeft(4, "0") & index.ToString.PadLeft(TWO, "0")
                    fillerHistoryItems.Add(addItem)
                End If
            Next

            'Now get the rest of the year needed
            For index As Integer = 1 To Convert.ToInt16(FiscalYearEndMonth)
                Dim foundItem As Boolean = False
                For Each item As RedemptionHistoryItem In historyItems
                    If (fiscalYear.ToString.PadLeft(4, "0") & index.ToString.PadLeft(TWO, "0")) = item.MonthYearOfRedemption Then
                        foundItem = True
                        Exit For
                    End If
                Next
                If foundItem = False Then
                    'create the missing record
                    Dim addItem As New RedemptionHistoryItem()
                    addItem.MonthYearOfRedemption = fiscalYear.ToString.PadLeft(4, "0") & index.ToString.PadLeft(TWO, "0")
                    fillerHistoryItems.Add(addItem)
                End If
            Next

            'Now add the remaining months that are missing
            historyItems.AddRange(fillerHistoryItems)
            ' Sorting on the YYYYMM text puts fetched and filler records into one time-ordered
            ' list.
            historyItems.Sort("MonthYearOfRedemption", SortDirection.Ascending)

            'Now fill in the required fields for display.
            checkAmountTotal = 0.00
            checksCountTotal = 0.00
            For Each item As RedemptionHistoryItem In historyItems
                With item
                    ' Splits the key into its two-digit month and four-digit year for display.
                    .CurrentMonth = .MonthYearOfRedemption.Substring(4)
                    .CurrentYear = .MonthYearOfRedemption.Substring(ZERO, 4)
                    'Save the totals to the accumulators
                    checksCountTotal += .FoodInstrumentsRedeemedCount
                    checkAmountTotal += .FoodInstrumentsRedeemedAmount
                    'update the display records
                    If .FoodInstrumentsRedeemedCount <> 0 Then
                        ' A running total is set only on months with activity; with counts 5, 0
                        ' and 3 the three months show 5, the default, and 8.
                        .FiscalYearChecksCount = checksCountTotal
                    End If
                    If .FoodInstrumentsRedeemedAmount <> 0 Then
                        .FiscalYearCheckAmount = checkAmountTotal
                    End If
                End With
            Next

            Return historyItems
        Catch ex As Exception
            Throw ex
        Finally
            ' Drops the filter list before the connection check, matching the other methods'
            ' Finally blocks.
            oFilters = Nothing
            ' We need to insure that our connection gets closed when it is not needed anymore.
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then _
                DBHelper.DatabaseConnection.Close()
        End Try
    End Function

End Class
