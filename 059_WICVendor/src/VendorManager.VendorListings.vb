' Reads vendor data for listings, profiles, reports and name lists through the DBHelper that this
' partial class uses. Each public method either runs SQL directly or fills a typed collection
' through DBHelper.Search or DBHelper.Load, using mappings from the CAM namespace, and then
' returns that collection or item. GetVendorProfile builds its result from one search plus four
' sibling loaders, all called with the same vendor and date range. Every method ends with a
' Finally block that closes the connection only when DBHelper is not in a transaction, so a caller
' holding a transaction keeps the connection open across several calls.
Imports DRALENIA.BPDS.DataAccess
Imports CAM = WIC.Vendor.Mapping
Partial Public Class VendorManager
    Inherits WIC.Common.BusinessManagerBase


    ''' <summary>
    ''' Maps each joined row into a VendorListing, and any column that returns DBNull leaves that
    ''' property at its default. isByVendorId picks the sort: True sorts by VENDORID only, and False
    ''' sorts by trade name, then physical city, then VENDORID.
    ''' </summary>
    Public Function GetVendorListings(ByVal isByVendorId As Boolean) As VendorListings
        Dim vendorListings As New VendorListings
        Dim sql As String = String.Empty
        Dim ds As New DataSet
        Try
            sql &= "SELECT    V.VENDORID," & ControlChars.NewLine
            sql &= "             V.PEERGROUP," & ControlChars.NewLine
            sql &= "              V.TRADENAME," & ControlChars.NewLine
            sql &= "              Ad.PHYSICALADDRESS1," & ControlChars.NewLine
            sql &= "              Ad.PHYSICALCITY," & ControlChars.NewLine
            sql &= "              Ad.PHYSICALSTATECD," & ControlChars.NewLine
            sql &= "              Ad.PHYSICALZIPCODE," & ControlChars.NewLine
            sql &= "              V.CURRENTSTATUS," & ControlChars.NewLine
            ' A reinstate date is reported only when a termination date exists, so a vendor with
            ' no Status 4 history row gets NULL here even if V.REINSTATEDATE holds a value.
            sql &= "              CASE WHEN T.TERMINATIONDATE IS NULL THEN NULL ELSE V.REINSTATEDATE END REINSTATEDATE," & ControlChars.NewLine
            sql &= "              T.TERMINATIONDATE" & ControlChars.NewLine
            sql &= "    FROM      Vendor            V" & ControlChars.NewLine
            ' The derived table T has one row per vendor with the latest DateOfChange among that
            ' vendor's Status 4 history rows. For example, rows dated in March and June give June,
            ' and a vendor with no such row gets a NULL TerminationDate from the LEFT JOIN.
            sql &= "    LEFT JOIN (" & ControlChars.NewLine
            sql &= "               SELECT   V1.VendorID," & ControlChars.NewLine
            sql &= "                        MAX(SH.DateOfChange) AS TerminationDate" & ControlChars.NewLine
            sql &= "               FROM     VENDOR         V1" & ControlChars.NewLine
            sql &= "               JOIN     StatusHistory  SH  ON  V1.VendorID = SH.VendorID" & ControlChars.NewLine
            sql &= "               WHERE    SH.Status = 4" & ControlChars.NewLine
            sql &= "               GROUP BY V1.VendorID" & ControlChars.NewLine
            sql &= "              )                 T   ON V.VendorID = T.VendorID" & ControlChars.NewLine
            ' The LEFT JOIN keeps vendors that have no address row. A vendor that matches several
            ' rows in the view appears once per matching row.
            sql &= "  LEFT JOIN   v_Vendor_Addresses      Ad  ON  V.VendorID = Ad.VendorID" & ControlChars.NewLine
            ' The ORDER BY list is built piece by piece. VENDORID is always the last column and
            ' has no trailing comma, so every column added in the branch above must end with a
            ' comma.
            sql &= "ORDER By " & ControlChars.NewLine
            If Not isByVendorId Then
                sql &= "V.TRADENAME," & ControlChars.NewLine
                sql &= "Ad.PHYSICALCITY," & ControlChars.NewLine
            End If
            sql &= "V.VENDORID" & ControlChars.NewLine

            ds = DBHelper.ExecuteDataSet(sql)

            ' Only the first table of the DataSet is read, and an empty result returns an empty
            ' VendorListings.
            For Each dr As DataRow In ds.Tables(0).Rows
                Dim vendorListing As New VendorListing
                If (dr("VENDORID") IsNot DBNull.Value) Then vendorListing.VendorId = CStr(dr("VENDORID"))
                If (dr("PEERGROUP") IsNot DBNull.Value) Then vendorListing.Peergroup = CInt(dr("PEERGROUP"))
                If (dr("TRADENAME") IsNot DBNull.Value) Then vendorListing.VendorName = CStr(dr("TRADENAME"))
                If (dr("PHYSICALADDRESS1") IsNot DBNull.Value) Then vendorListing.PhysicalAddress1 = CStr(dr("PHYSICALADDRESS1"))
                If (dr("PHYSICALCITY") IsNot DBNull.Value) Then vendorListing.PhysicalCity = CStr(dr("PHYSICALCITY"))
                If (dr("PHYSICALSTATECD") IsNot DBNull.Value) Then vendorListing.PhysicalStateCode = CStr(dr("PHYSICALSTATECD"))
                If (dr("PHYSICALZIPCODE") IsNot DBNull.Value) Then vendorListing.PhysicalZipCode = CStr(dr("PHYSICALZIPCODE"))
                If (dr("CURRENTSTATUS") IsNot DBNull.Value) Then vendorListing.CurrentStatus = CStr(dr("CURRENTSTATUS"))
                If (dr("REINSTATEDATE") IsNot DBNull.Value) Then vendorListing.ReinstateDate = CDate(dr("REINSTATEDATE"))
                If (dr("TERMINATIONDATE") IsNot DBNull.Value) Then vendorListing.TerminationDate = CDate(dr("TERMINATIONDATE"))
                vendorListings.Add(vendorListing)
            Next

        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
            End If
        End Try

        Return vendorListings

    End Function

    ''' <summary>
    ''' Only the key TrainingId is set before DBHelper.Load is called, and the same instance passed
    ''' to Load is returned to the caller.
    ''' </summary>
    Public Function GetTrainingAttended(ByVal trainingId As Integer) As TrainingAttendedItem
        Try
            Dim trainingAttendedItem As New TrainingAttendedItem
            trainingAttendedItem.TrainingId = trainingId
            DBHelper.Load(trainingAttendedItem)
            Return trainingAttendedItem
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' The search filters on VendorId equality only, and the date range is passed just to the four
    ''' child loaders.
    ''' </summary>
    Public Function GetVendorProfile(ByVal vendorId As String, ByVal startDate As Date, ByVal endDate As Date) As VendorProfileListItem
        Dim filter As New Filters
        Dim objColl As New VendorProfileListItems

        Try
            filter.Add(New Filter("VendorId", OperatorType.Equal, vendorId), ComparerType.[And])
            Me.DBHelper.Search(CAM.VendorProfileListItemMapping.GetMappings, objColl, filter)

            Dim item As New VendorProfileListItem
            ' Only the first match is used. When there is no match, a new empty item is returned,
            ' but it still receives the four child lists below.
            If objColl.Count > 0 Then
                item = objColl(0)
            End If
            With item
                ' The four loaders run in sequence after the search. If any of them throws, the
                ' exception propagates and no item is returned.
                .VendorOwnerListItems = GetVendorOwnerListItems(vendorId, startDate, endDate)
                .EventFALogListItems = GetVendorEventLog(vendorId, startDate, endDate)
                .RedemptionItems = GetVendorProfileRedemptions(vendorId, startDate, endDate)
                .Notes = GetVendorProfileNotes(vendorId, startDate, endDate)
            End With

            Return item

        Catch ex As Exception
            Throw ex
        Finally
            filter = Nothing
            objColl = Nothing
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' With the default WithOutAddress = False, each vendor triggers one extra SystemManager call
    ''' to attach its addresses and contacts, so the number of calls grows with the vendor count.
    ''' Passing True returns the search result without those calls.
    ''' </summary>
    Public Function GetAllVendors(Optional ByVal WithOutAddress As Boolean = False) As Vendors_App

        Try
            Dim vendors As New Vendors_App
            DBHelper.Search(CAM.VendorMapping.GetMappings, vendors)
            If WithOutAddress = False Then
                Dim _SysMgr As New Utilities.SystemManager
                For Each vendor As Vendor_App In vendors
                    vendor.AddressesAndContacts = _SysMgr.GetAddressesAndContactsDataSet("Vendor", vendor.VendorId)
                Next
            End If
            Return vendors
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Runs the same VendorMapping search as GetAllVendors but fills Vendors_Report and always
    ''' loads addresses and contacts. The loop treats each element as Vendor_App, so any element of
    ''' another type fails the cast at run time.
    ''' </summary>
    Public Function GetAllVendors_Report() As Vendors_Report

        Try
            Dim vendors As New Vendors_Report
            DBHelper.Search(CAM.VendorMapping.GetMappings, vendors)
            Dim _SysMgr As New Utilities.SystemManager
            For Each vendor As Vendor_App In vendors
                vendor.AddressesAndContacts = _SysMgr.GetAddressesAndContactsDataSet("Vendor", vendor.VendorId)
            Next
            Return vendors
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Uses AllVendorMapping instead of VendorMapping, applies no filter and makes no per-vendor
    ''' follow-up calls.
    ''' </summary>
    Public Function GetAllVendorNames() As VendorNames

        Try
            Dim vendorNames As New VendorNames
            DBHelper.Search(CAM.AllVendorMapping.GetMappings, vendorNames)
            Return vendorNames
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

End Class
