' Persistence and lookup operations for vendors: saving a vendor with its status history, contacts
' and addresses, linking events to follow-ups, filtered vendor searches, food instrument type
' reads and saves, report lists, compliance buy deletion and sanction-point lookups. Most methods
' build a Filters collection of And-joined Filter conditions and pass it with a mapping to
' DBHelper.Search, or hand an entity to DBHelper.Save, Load or Delete. Every method ends with the
' same Finally step, which closes the shared DBHelper connection only when no transaction is open.
' A caller that has begun a transaction therefore keeps one connection across several of these
' calls. Only DeleteComplianceBuyList opens and commits its own transaction; the others rethrow
' errors after that cleanup.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Security.UserPrincipal
Imports DRALENIA.BPDS.Security.SecurityManager
Imports WIC.Utilities
Imports WIC.Common
Imports WIC.Vendor.Mapping
Imports System.Data.SqlClient
Imports WIC.LocalCache

Partial Public Class VendorManager
    Inherits BusinessManagerBase

    ''' <summary>
    ''' Saves a vendor and then its child data in a fixed order: vendor row, status history, added
    ''' and modified contacts, added and modified addresses, and finally removal of cross references
    ''' for deleted rows. Returns the same instance it was given.
    ''' </summary>
    Private Function SaveVendor_App(ByVal vendor As Vendor_App) As Vendor_App

        Try

            Dim VendorAddress As dsAddressesAndContacts.AddressesDataTable
            Dim VendorContact As dsAddressesAndContacts.ContactsDataTable

            ' Read before anything is saved, so the status check below reflects the vendor as it
            ' was passed in.
            Dim statusChanged As Boolean = vendor.PropertyHasChanged("CurrentStatus")
            ' A changed VendorID is written with direct UPDATE statements keyed by the original ID
            ' from the primary key's OriginalValue. On this path only VendorID and StampNumber are
            ' written to the Vendor row. The ContactCrossRef and AddressCrossRef rows that pointed
            ' at the old ID are repointed so the contacts and addresses stay attached to the
            ' vendor.
            If vendor.PropertyHasChanged("VendorID") Then
                Dim sSQL As String = ""
                Dim oldID As String
                oldID = CStr(vendor.PrimaryKey()(0).OriginalValue)
                ' Each value has its single quotes doubled before it is placed in the literal, so
                ' an ID such as AB'1 is written as 'AB''1' and does not end the string early.
                sSQL = "UPDATE Vendor SET VendorID = '" & Replace(vendor.VendorId, "'", "''") & "', StampNumber = '" & Replace(vendor.StampNumber, "'", "''") & "' WHERE VendorID = '" & Replace(oldID, "'", "''") & "'"
                DBHelper.ExecuteNonQuery(sSQL)
                sSQL = "UPDATE ContactCrossRef SET TableKey = '" & Replace(vendor.VendorId, "'", "''") & "' WHERE TableName = 'Vendor' and TableKey = '" & Replace(oldID, "'", "''") & "'"
                DBHelper.ExecuteNonQuery(sSQL)
                sSQL = "UPDATE AddressCrossRef SET TableKey = '" & Replace(vendor.VendorId, "'", "''") & "' WHERE TableName = 'Vendor' and TableKey = '" & Replace(oldID, "'", "''") & "'"
                DBHelper.ExecuteNonQuery(sSQL)
            Else
                DBHelper.Save(vendor)
            End If

            ' A status change adds a StatusHistory row stamped with the current local time, after
            ' the vendor row itself is written.
            If statusChanged Then

                Dim StatusHistory = New StatusHistory
                With vendor
                    StatusHistory.VendorId = .VendorId
                    StatusHistory.Status = .CurrentStatus
                    StatusHistory.Dateofchange = Now()
                End With

                DBHelper.Save(StatusHistory)
            End If

            Dim oSystemMgr As New SystemManager()

            'Save Contacts
            VendorContact = vendor.AddressesAndContacts.Contacts.GetChanges(DataRowState.Added)
            'Add non existing contacts if any
            If Not (VendorContact Is Nothing) Then
                ' Loops over the live Contacts table, not the GetChanges copy, so the IDs returned
                ' below are written back onto the vendor's own rows. The copy only confirms that
                ' at least one added row exists.
                For Each vendorContactRow As dsAddressesAndContacts.ContactsRow In vendor.AddressesAndContacts.Contacts.Rows
                    If vendorContactRow.RowState <> DataRowState.Added Then Continue For
                    With vendorContactRow
                        ' A free-text title that has no code is converted with
                        ' ConvertTitleToVndTitle first, so the cross-reference save below receives
                        ' a TitleCd.
                        If .Title.Trim.Length > 0 And .TitleCd.Trim.Length = 0 Then
                            .TitleCd = oSystemMgr.ConvertTitleToVndTitle(.Title.Trim)
                        End If
                        ' SaveContact takes the row's current ContactID and returns the stored ID,
                        ' which is written back to the row. The cross-reference call then uses
                        ' that ID, so these two calls must stay in this order.
                        .ContactID = oSystemMgr.SaveContact(CInt(.ContactID), .Salutation, .FirstName, .MiddleInitial, .LastName, .Suffix, .Telephone, .Extension, .CellNumber, .FaxNumber, .SSN, .EmailAddress1, .EmailAddress2, .WicStores, .NonWICStores, .DateOfBirth)
                        .ContactCrossRefID = oSystemMgr.SaveContactCrossRef(.ContactCrossRefID, .TableName, .TableKey, CInt(.ContactID), .ContactType, .Active, .PercentageOfType, .TitleCd, .DateAssociated, .DateDisassociated)
                    End With
                Next
            End If
            'Update existing contacts if any
            VendorContact = vendor.AddressesAndContacts.Contacts.GetChanges(DataRowState.Modified)
            If Not (VendorContact Is Nothing) Then
                ' Modified rows are taken from the GetChanges copy. The IDs returned by the save
                ' calls land on that copy, not on the vendor's own table.
                For Each vendorContactRow As dsAddressesAndContacts.ContactsRow In VendorContact.Rows
                    With vendorContactRow
                        If .Title.Trim.Length > 0 And .TitleCd.Trim.Length = 0 Then
                            .TitleCd = oSystemMgr.ConvertTitleToVndTitle(.Title.Trim)
                        End If
                        .ContactID = oSystemMgr.SaveContact(CInt(.ContactID), .Salutation, .FirstName, .MiddleInitial, .LastName, .Suffix, .Telephone, .Extension, .CellNumber, .FaxNumber, .SSN, .EmailAddress1, .EmailAddress2, .WicStores, .NonWICStores, .DateOfBirth)
                        .ContactCrossRefID = oSystemMgr.SaveContactCrossRef(.ContactCrossRefID, .TableName, .TableKey, CInt(.ContactID), .ContactType, .Active, .PercentageOfType, .TitleCd, .DateAssociated, .DateDisassociated)
                    End With
                Next
            End If

            'Save Addresses
            VendorAddress = vendor.AddressesAndContacts.Addresses.GetChanges(DataRowState.Added)
            If Not (VendorAddress Is Nothing) Then
                ' Added addresses follow the same pattern as added contacts. The live table is
                ' walked, non-added rows are skipped, and the assigned IDs are written back to the
                ' vendor's rows.
                For Each vendorAddressRow As dsAddressesAndContacts.AddressesRow In vendor.AddressesAndContacts.Addresses.Rows
                    If vendorAddressRow.RowState <> DataRowState.Added Then Continue For
                    With vendorAddressRow
                        ' The address is saved first so that its returned AddressID can be passed
                        ' to the cross-reference save on the next line.
                        .AddressID = oSystemMgr.SaveAddress(CInt(.AddressID), .Address1, .Address2, .City, .StateCd, .ZIPCode, .LegalMunicipalityID, .CountyCd)
                        .AddressCrossRefID = oSystemMgr.SaveAddressCrossRef(.AddressCrossRefID, .TableName, .TableKey, CInt(.AddressID), .AddressType, .Active)
                    End With
                Next
            End If
            ' Modified addresses are processed from the GetChanges copy, so updated IDs are not
            ' written back to the vendor's table.
            VendorAddress = vendor.AddressesAndContacts.Addresses.GetChanges(DataRowState.Modified)
            If Not (VendorAddress Is Nothing) Then
                For Each vendorAddressRow As dsAddressesAndContacts.AddressesRow In VendorAddress.Rows
                    With vendorAddressRow
                        .AddressID = oSystemMgr.SaveAddress(CInt(.AddressID), .Address1, .Address2, .City, .StateCd, .ZIPCode, .LegalMunicipalityID, .CountyCd)
                        .AddressCrossRefID = oSystemMgr.SaveAddressCrossRef(.AddressCrossRefID, .TableName, .TableKey, CInt(.AddressID), .AddressType, .Active)
                    End With
                Next
            End If

            'Delete cross references
            VendorAddress = vendor.AddressesAndContacts.Addresses.GetChanges(DataRowState.Deleted)
            ' Only the AddressCrossRef link is deleted for a removed row; the address record
            ' itself is left in place.
            If Not (VendorAddress Is Nothing) Then
                ' RejectChanges on the copy turns the Deleted rows back into readable rows.
                ' Reading AddressCrossRefID from a row still marked Deleted would throw unless the
                ' original version were requested.
                VendorAddress.RejectChanges()
                For Each AddressRow As dsAddressesAndContacts.AddressesRow In VendorAddress.Rows
                    oSystemMgr.DeleteAddressCrossRef(AddressRow.AddressCrossRefID)
                Next
            End If
            VendorContact = vendor.AddressesAndContacts.Contacts.GetChanges(DataRowState.Deleted)
            ' Deleted contacts are handled the same way: RejectChanges restores the copy's rows,
            ' and only each ContactCrossRef link is deleted.
            If Not (VendorContact Is Nothing) Then
                VendorContact.RejectChanges()
                For Each ContactsRow As dsAddressesAndContacts.ContactsRow In VendorContact.Rows
                    oSystemMgr.DeleteContactCrossRef(ContactsRow.ContactCrossRefID)
                Next
            End If
            ' The returned vendor holds the IDs assigned to added contact and address rows.
            ' Modified rows keep the values they had before the save.
            Return vendor
        Catch ex As Exception
            Throw ex
        Finally
            ' The connection is closed only outside a transaction, so a caller's transaction can
            ' span this save and later calls.
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Writes one relationship row per call. When isEvent is True, parentId is stored as an EventId
    ''' linked to the follow-up activity childId. Otherwise it is stored as the parent of the
    ''' follow-up activity childId.
    ''' </summary>
    Public Sub SaveRelationship(ByVal parentId As Integer, ByVal childId As Integer, ByVal isEvent As Boolean)
        Try
            If (isEvent) Then
                Dim VendorEventTypes = New EventRelationship
                VendorEventTypes.EventId = parentId
                VendorEventTypes.FollowupActivityId = childId
                DBHelper.Save(VendorEventTypes)
            Else
                Dim FollowupRelationship = New FollowupRelationship
                FollowupRelationship.ParentFollowupActivityId = parentId
                FollowupRelationship.ChildFollowupActivityId = childId
                DBHelper.Save(FollowupRelationship)
            End If

        Catch ex As Exception
            Throw ex
        Finally
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Builds one And filter for each supplied criterion and searches vendor training list items.
    ''' When no criterion is given, no query runs and an empty collection is returned.
    ''' VendorTypeCode and PeerGroup must have at least one element, because their first element is
    ''' read unconditionally.
    ''' </summary>
    Public Function Search(ByVal VendorId As String, _
                           ByVal VendorTypeCode() As Integer, ByVal PeerGroup() As Integer, _
                           ByVal Status As String, ByVal CountyCode As String, _
                           ByVal CityCode As String, ByVal ZipCode As String) As VendorTrainingListItems

        Try
            Dim filters As Filters = New Filters
            Dim vendors As VendorTrainingListItems = New VendorTrainingListItems

            If VendorId <> String.Empty Then
                ' A trailing % is appended for the BeginsWith operator, so a VendorId of 12
                ' becomes the pattern 12%.
                filters.Add(New Filter("VendorId", OperatorType.BeginsWith, VendorId & "%"), ComparerType.And_)
            End If
            ' A 0 in the first slot means "any type" and adds no filter. Otherwise the whole array
            ' is matched with EqualsOneOf.
            If VendorTypeCode(0) <> 0 Then
                filters.Add(New Filter("StoreType", OperatorType.EqualsOneOf, VendorTypeCode), ComparerType.And_)
            End If
            ' PeerGroup follows the same rule: a first element of 0 disables the filter, and any
            ' other value matches the full array.
            If PeerGroup(0) <> 0 Then
                filters.Add(New Filter("PeerGroup", OperatorType.EqualsOneOf, PeerGroup), ComparerType.And_)
            End If
            If Status <> String.Empty Then
                filters.Add(New Filter("Status", OperatorType.Equals, Status), ComparerType.And_)
            End If
            If CountyCode <> String.Empty Then
                filters.Add(New Filter("County", OperatorType.Equals, CountyCode), ComparerType.And_)
            End If
            If CityCode <> String.Empty Then
                filters.Add(New Filter("City", OperatorType.Equals, CityCode), ComparerType.And_)
            End If
            If ZipCode <> String.Empty Then
                ' Dashes and spaces are removed first. For example, 12345-0000 becomes 123450000;
                ' that is 9 characters ending in 0000, so it is cut to 12345. A value of
                ' 12345-6789 stays 123456789. The result is then used as a prefix, so a five-digit
                ' ZIP matches every extended form.
                ZipCode = ZipCode.Replace("-", "")
                ZipCode = ZipCode.Replace(" ", "")
                If ZipCode.Trim.Length = 9 AndAlso ZipCode.Substring(5, 4) = "0000" Then
                    ZipCode = ZipCode.Substring(0, 5)
                End If
                filters.Add(New Filter("ZipCode", OperatorType.BeginsWith, ZipCode & "%"), ComparerType.And_)
            End If
            ' The query runs only when at least one filter was added.
            If filters.Count > 0 Then
                vendors = New VendorTrainingListItems
                DBHelper.Search(VendorTrainingListItemMapping.GetMappings, vendors, filters)
            End If
            Return vendors
        Catch ex As Exception
            Throw ex
        Finally
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Loads every note whose VendorId exactly equals the given ID. An unknown ID yields an empty
    ''' collection.
    ''' </summary>
    Private Function GetVendorNotes(ByVal vendorId As String) As VendorNotes
        Dim vendorNotes As VendorNotes = New VendorNotes()
        Dim filters As New Filters
        Try

            filters.Add(New Filter("VendorId", OperatorType.Equals, vendorId), ComparerType.And_)
            DBHelper.Search(VendorNoteMapping.GetMappings(), vendorNotes, filters)

        Catch ex As Exception
            Throw ex
        Finally
            filters = Nothing
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
        Return vendorNotes
    End Function

    ''' <summary>
    ''' The code is assigned as the key before Load, and Load fills the remaining properties of the
    ''' same instance, which is then returned.
    ''' </summary>
    Public Function GetFoodInstrumentTypes(ByVal foodInstrumentTypeId As String) As FoodInstruments.FoodInstrumentType

        Dim CurrentFoodInstrument As New FoodInstruments.FoodInstrumentType
        Try

            CurrentFoodInstrument.FoodInstrumentTypeCode = foodInstrumentTypeId
            DBHelper.Load(CurrentFoodInstrument)
            Return CurrentFoodInstrument
        Catch ex As Exception
            Throw ex
        Finally
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function
    Public Function GetFoodInstrumentTypeFoodItems() As FoodInstruments.FoodInstrumentTypeFoodItems
        Dim Filters As New Filters
        Dim currentFoodInstrumentTypeFoodItems As FoodInstruments.FoodInstrumentTypeFoodItems
        Try
            currentFoodInstrumentTypeFoodItems = New FoodInstruments.FoodInstrumentTypeFoodItems()
            ' A BeginsWith pattern of only % places no restriction on the type, in the same style
            ' as the trailing % used in Search. Food items for all instrument types are returned.
            Filters.Add(New Filter("FoodInstrumentType", OperatorType.BeginsWith, "%"), ComparerType.And_)
            DBHelper.Search(FoodInstruments.Mapping.FoodInstrumentTypeFoodItemMapping.GetMappings(), currentFoodInstrumentTypeFoodItems, Filters)
            Return currentFoodInstrumentTypeFoodItems
        Catch ex As Exception
            Throw ex
        Finally
            Filters = Nothing
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Returns food items only for the instrument types listed in the array, matched with
    ''' EqualsOneOf.
    ''' </summary>
    Public Function GetFoodInstrumentTypeFoodItemsSet(ByVal arrayFoodInstrumentTypes() As String) As FoodInstruments.FoodInstrumentTypeFoodItems
        Dim Filters As New Filters
        Dim currentFoodInstrumentTypeFoodItems As FoodInstruments.FoodInstrumentTypeFoodItems
        Try
            currentFoodInstrumentTypeFoodItems = New FoodInstruments.FoodInstrumentTypeFoodItems()
            Filters.Add(New Filter("FoodInstrumentType", OperatorType.EqualsOneOf, arrayFoodInstrumentTypes), ComparerType.And_)
            DBHelper.Search(FoodInstruments.Mapping.FoodInstrumentTypeFoodItemMapping.GetMappings(), currentFoodInstrumentTypeFoodItems, Filters)
            Return currentFoodInstrumentTypeFoodItems
        Catch ex As Exception
            Throw ex
        Finally
            Filters = Nothing
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Saves the food instrument type through DBHelper.Save and hands back the same instance it was
    ''' given.
    ''' </summary>
    Public Function SaveFoodInstrumentType(ByVal foodInstrumentType As FoodInstruments.FoodInstrumentType) As FoodInstruments.FoodInstrumentType

        Try
            DBHelper.Save(foodInstrumentType)
            Return foodInstrumentType
        Catch ex As Exception
            Throw ex
        Finally
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function
    ''' <summary>
    ''' Runs the mapping's search with no filters, so every onsite-visit list item the mapping
    ''' selects is returned.
    ''' </summary>
    Public Function GetVendorOnsiteVisits() As VendorOnsiteVisitListItems
        Dim VendorOnsiteVisits As New VendorOnsiteVisitListItems
        Try
            DBHelper.Search(VendorOnsiteVisitListItemMapping.GetMappings(), VendorOnsiteVisits)
            Return VendorOnsiteVisits
        Catch ex As Exception
            Throw ex
        Finally
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    Public Function GetVendorWithoutMonitoringReportListItems(ByVal fromDate As Date, ByVal toDate As Date) As VendorWithoutMonitoringReportListItems
        Dim VendorWithoutMonitoringReportListItems As New VendorWithoutMonitoringReportListItems
        Dim Filters As New Filters
        Try

            ' The two conditions on StartDate form an inclusive range. A fromDate later than
            ' toDate leaves no row that can satisfy both.
            Filters.Add(New Filter("StartDate", OperatorType.GreaterThanOrEquals, fromDate), ComparerType.And_)
            Filters.Add(New Filter("StartDate", OperatorType.LessThanOrEquals, toDate), ComparerType.And_)
            DBHelper.Search(VendorWithoutMonitoringReportListItemMapping.GetMappings(), VendorWithoutMonitoringReportListItems, Filters)
            Return VendorWithoutMonitoringReportListItems
        Catch ex As Exception
            Throw ex
        Finally
            Filters = Nothing
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Deletes a compliance buy list and its checks inside one transaction. Each check is deleted
    ''' before the parent item, and any failure rolls back every deletion made so far before the
    ''' error is rethrown.
    ''' </summary>
    Private Sub DeleteComplianceBuyList(ByVal complianceBuyListId As Integer)
        Dim CurrentComplianceBuyList As ComplianceBuyListItem
        Try
            DBHelper.BeginTrans()
            CurrentComplianceBuyList = GetComplianceBuyList(complianceBuyListId)
            For Each check As ComplianceBuyListCheck In CurrentComplianceBuyList.Checks
                DBHelper.Delete(check)
            Next
            DBHelper.Delete(CurrentComplianceBuyList)
            DBHelper.CommitTrans()
            CurrentComplianceBuyList = Nothing
        Catch ex As Exception
            DBHelper.RollbackTrans()
            Throw ex
        Finally
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Loads the ViolationType reference table through LocalReferenceData into Types, then filters
    ''' it in memory by violation type ID and ViolationTypeCategory. Returns the first match's
    ''' SanctionPoints, or 0 when nothing matches.
    ''' </summary>
    Private Function GetSanctionPoints(ByVal violationType As String) As Integer
        Try
            Dim Types As New ViolationTypes
            Dim Filters As New Filters
            Dim vioTypes As New ViolationTypes
            Dim localCacheVendor As LocalReferenceData
            Filters.Add(New Filter("ViolationTypeId", OperatorType.Equals, violationType), ComparerType.And_)
            Filters.Add(New Filter("CATEGORY", OperatorType.Equals, ViolationTypeCategory), ComparerType.And_)
            localCacheVendor = New LocalReferenceData()
            localCacheVendor.GetData(LocalReferenceData.TableEnum.ViolationType, ViolationTypeMapping.GetMappings, Types, Nothing, False)
            vioTypes = Types.Search(Filters)

            If vioTypes.Count > 0 Then
                Return vioTypes(0).SanctionPoints
            Else
                Return 0
            End If
        Catch ex As Exception
            Throw ex
        Finally
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Loads the returned compliance-check violations for one ReturnedId, then fills in each one's
    ''' sanction points from the violation table.
    ''' </summary>
    Private Function GetReturnedCompCheckViolations(ByVal returnedCompCheckViolationId As Integer) As ReturnedCompCheckViolations
        Dim filters As New Filters()
        Try
            Dim returnedCompCheckViolations As New ReturnedCompCheckViolations
            filters.Add(New Filter("ReturnedId", OperatorType.Equals, returnedCompCheckViolationId), ComparerType.And_)
            DBHelper.Search(ReturnedCompCheckViolationMapping.GetMappings, returnedCompCheckViolations, filters)
            ' Get sanctionpoints for each violation
            For Each retComCheViol As ReturnedCompCheckViolation In returnedCompCheckViolations
                ' Only rows with a positive ViolationId are looked up; other rows keep the
                ' SanctionPoints they were loaded with. The query's isnull turns a null column
                ' into 0 before the value is converted to Short.
                If retComCheViol.ViolationId > 0 Then
                    Dim str As String
                    str = "select isnull(sanctionpoints,0) from violation where violationid=" & retComCheViol.ViolationId
                    retComCheViol.SanctionPoints = CType(DBHelper.ExecuteScalar(str), Short)
                End If

            Next

            Return returnedCompCheckViolations
        Catch ex As Exception
            Throw ex
        Finally
            filters = Nothing
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Returns every returned compliance buy check with the given ReturnedComplianceBuyId; no match
    ''' yields an empty collection.
    ''' </summary>
    Private Function GetReturnedComplianceBuyChecks(ByVal returnedComplianceBuyId As Integer) As ReturnedComplianceBuyChecks
        Dim filters As New Filters
        Try
            Dim returnedComplianceBuyChecks As New ReturnedComplianceBuyChecks
            filters.Add(New Filter("ReturnedComplianceBuyId", OperatorType.Equals, returnedComplianceBuyId), ComparerType.And_)
            DBHelper.Search(ReturnedComplianceBuyCheckMapping.GetMappings, returnedComplianceBuyChecks, filters)
            Return returnedComplianceBuyChecks
        Catch ex As Exception
            Throw ex
        Finally
            filters = Nothing
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Looks checks up by SerialNo. The result is a collection, so several checks with the same
    ''' serial number are all returned.
    ''' </summary>
    Public Function GetReturnedComplianceBuyChecksBySerialNo(ByVal serialno As Integer) As ReturnedComplianceBuyChecks
        Dim filters As New Filters
        Try
            Dim returnedComplianceBuyChecks As New ReturnedComplianceBuyChecks
            filters.Add(New Filter("SerialNo", OperatorType.Equals, serialno), ComparerType.And_)
            DBHelper.Search(ReturnedComplianceBuyCheckMapping.GetMappings, returnedComplianceBuyChecks, filters)
            Return returnedComplianceBuyChecks
        Catch ex As Exception
            Throw ex
        Finally
            filters = Nothing
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Searches vendors for an exact VendorId match. Returns False as soon as at least one row is
    ''' found, and True when none exists.
    ''' </summary>
    Private Function IsVendorIdUnique(ByVal vendorId As String) As Boolean

        Try

            Dim filters As New Filters
            Dim currentVendors As New Vendors_App

            filters.Add(New Filter("VendorId", OperatorType.Equals, vendorId), ComparerType.And_)
            DBHelper.Search(VendorMapping.GetMappings, currentVendors, filters)
            If currentVendors.Count > 0 Then
                Return False
            Else
                Return True
            End If

        Catch ex As Exception
            Throw ex
        Finally
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

End Class
