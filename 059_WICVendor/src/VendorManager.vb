' Reads vendor data through the shared DBHelper for lookup lists, a vendor search, corporate
' parents and vendor events with their follow-up activities. Most reads hand a column mapping, a
' target collection and optional Filters to DBHelper.Search. The rest run SQL text or a stored
' procedure and map the rows or dataset into typed objects. Every method except
' GetVendorFollowupCollectionFromID and GetVendorEvents closes the connection in its Finally
' block, but only when DBHelper has no open transaction. This lets a caller run several of these
' reads inside one transaction on the same connection. Search is the only method that rolls back
' that transaction when it fails.
Imports System.Data.SqlClient
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports Wic.Common
Imports WIC.Vendor.Mapping
Imports WIC.Utilities
Imports WIC.Vqs.BusinessObjects
Imports DRALENIA.BPDS.Security
Imports System.Linq

Partial Public Class VendorManager
    Inherits BusinessManagerBase

    Private Const SpecialTrainingCode As String = "4"

    Private Const ComplianceBuy_Id As Integer = 0
    Private Const ComplianceBuy_VendorId As String = "000000"
    Private Const ComplianceBuy_ProgramCode As String = "T"

    Private Const ViolationTypeCategory As String = "State"

    Private Const VendorDenial As Integer = 15
    Private Const DeniedCode As String = "6"
    Private Const YesCode As String = "Y"
    Private Const FiscalYearStartMonth As String = "10"
    Private Const FiscalYearEndMonth As String = "09"

    Private mEventId As Integer
    Private mParentEventID As Integer

    ''' <summary>
    ''' Loads every row the mapping describes into a new collection, with no filter. The filled
    ''' collection is returned after the connection check in Finally.
    ''' </summary>
    Public Function GetFAEventActionDates() As FAEventActionDateListItems
        Dim lFAEventActionDateItems As New FAEventActionDateListItems

        Try
            DBHelper.Search(FAEventActionDateListItemMapping.GetMappings, lFAEventActionDateItems)

        Catch ex As Exception
            Throw ex
        Finally
            ' The connection is left open while DBHelper holds a transaction, because SqlClient
            ' rolls back a pending transaction when its connection closes. Outside a transaction,
            ' the connection is released after each call.
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

        Return lFAEventActionDateItems
    End Function

    Public Overrides Sub Verify()

    End Sub

    ''' <summary>
    ''' Unfiltered read like GetFAEventActionDates. The Return inside Try still runs the Finally
    ''' block before the caller gets the collection.
    ''' </summary>
    Public Function GetPeerGroups() As PeerGroups
        Dim lPeerGroups As New PeerGroups

        Try
            DBHelper.Search(PeerGroupMapping.GetMappings, lPeerGroups)

            Return lPeerGroups
        Catch ex As Exception
            Throw ex
        Finally
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    Public Function GetCorporateParents() As CorporateParents
        Dim lCorporateParents As New CorporateParents

        Try
            DBHelper.Search(CorporateParentMapping.GetMappings, lCorporateParents)

            Return lCorporateParents
        Catch ex As Exception
            Throw ex
        Finally
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Each non-empty argument adds one equality filter. VB string comparison treats Nothing as "",
    ''' so Nothing also skips a filter. With both arguments empty, the search runs unfiltered.
    ''' Example: VendorStamp "1234" and VendorID "" give a single STAMPNUMBER = 1234 filter.
    ''' </summary>
    Public Function GetInvAuditLists(ByVal VendorStamp As String, ByVal VendorID As String) As InvAuditsLists

        Dim VendorInvAuditLists As New InvAuditsLists
        Dim lSearchFilters As Filters

        Try

            lSearchFilters = New Filters

            If VendorStamp <> "" Then
                lSearchFilters.Add(New Filter("STAMPNUMBER", OperatorType.Equal, VendorStamp))
            End If

            If VendorID <> "" Then
                lSearchFilters.Add(New Filter("VendorID", OperatorType.Equal, VendorID))
            End If

            ' Both filters, when present, go to the same search, so a row must match each one
            ' supplied.
            DBHelper.Search(InvAuditsListMapping.GetMappings, VendorInvAuditLists, lSearchFilters)

        Catch ex As Exception
            Throw
        Finally
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

        Return VendorInvAuditLists
    End Function

    ''' <summary>
    ''' Uses the same optional stamp and vendor filters as GetInvAuditLists, but reads vendor rows.
    ''' Only the first row's TradeName is returned, so if several vendors match, the row order
    ''' decides which name comes back. With no match the result is "".
    ''' </summary>
    Public Function GetVendorTradeName(ByVal VendorStamp As String, ByVal VendorID As String) As String

        Dim lSearchFilters As Filters
        Dim lVendorsApp As Vendors_App

        Try

            lVendorsApp = New Vendors_App
            lSearchFilters = New Filters

            If VendorStamp <> "" Then
                lSearchFilters.Add(New Filter("STAMPNUMBER", OperatorType.Equal, VendorStamp))
            End If

            If VendorID <> "" Then
                lSearchFilters.Add(New Filter("VendorID", OperatorType.Equal, VendorID))
            End If

            DBHelper.Search(VendorMapping.GetMappings, lVendorsApp, lSearchFilters)
            If lVendorsApp.Count > 0 Then
                Return lVendorsApp(0).TradeName
            Else
                Return ""
            End If
        Catch ex As Exception
            Throw ex
        Finally
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function



    Public Function GetCorporateParentsForVendor(ByVal VendorID As String) As CorporateParents
        Dim lCorporateParents As New CorporateParents

        Try
            Dim lCorporateParentIdSQL As String
            Dim lCorporateParentId As String
            Dim lSearchFilters As Filters

            ' Doubling each single quote keeps the vendor id inside the SQL literal, so "O'B" is
            ' sent as 'O''B'.
            lCorporateParentIdSQL = "SELECT CorporateParentID FROM Vendor WHERE VendorID = '" & Replace(VendorID, "'", "''") & "'"

            ' Prefixing "" turns a missing row or null column into an empty string. That sends the
            ' method straight to returning an empty CorporateParents collection.
            lCorporateParentId = "" & DBHelper.ExecuteScalar(lCorporateParentIdSQL)

            'Have to return a proper empty collection when there is no corp parent
            'when gettting agnostic collection, do not get a proper xml
            If Not String.IsNullOrEmpty(lCorporateParentId) Then

                lSearchFilters = New Filters()
                ' The id read from the Vendor table becomes the only filter, so at most the one
                ' parent it names is loaded.
                lSearchFilters.Add(New Filter("CorporateParentID", OperatorType.Equal, lCorporateParentId))

                DBHelper.Search(CorporateParentMapping.GetMappings, lCorporateParents, lSearchFilters)

                'Search for Addresses and contacts are done through stored proc uspGetCorporateParentAddressAndContactInfo
                If lCorporateParents.Count > 0 Then
                    Dim i As Integer
                    Dim lSQL As String
                    Dim lDataSet As DataSet

                    Dim pDataset As DataSet

                    For i = 0 To lCorporateParents.Count - 1
                        ' Each parent first gets an empty typed dataset. A procedure result with
                        ' fewer than two tables then still leaves AddressesAndContacts non-null.
                        lCorporateParents(i).AddressesAndContacts = New dsAddressesAndContacts
                        ' The procedure name and a quoted, quote-doubled parent id are sent as
                        ' plain command text.
                        lSQL = "uspGetCorporateParentAddressAndContactInfo '" & Replace(lCorporateParents(i).CorporateParentId.ToString(), "'", "''") & "'"
                        lDataSet = DBHelper.ExecuteDataSet(lSQL)

                        ' Both tables are required. The first result table is taken as contacts
                        ' and the second as addresses.
                        If Not lDataSet Is Nothing AndAlso lDataSet.Tables.Count > 1 Then
                            ' Renaming matters because DataSet.Merge matches tables by name, so
                            ' the untyped result must carry the typed dataset's table names.
                            lDataSet.Tables(0).TableName = "Contacts"
                            lDataSet.Tables(1).TableName = "Addresses"

                            lCorporateParents(i).AddressesAndContacts = New dsAddressesAndContacts
                            ' The untyped result is passed with the typed dataset to
                            ' DBUtil.SyncWithTypedDataSet. Whatever it returns is then merged into
                            ' that parent's AddressesAndContacts.
                            pDataset = DBUtil.SyncWithTypedDataSet(lDataSet, lCorporateParents(i).AddressesAndContacts)

                            lCorporateParents(i).AddressesAndContacts.Merge(pDataset)
                        End If
                    Next
                End If


            End If

            Return lCorporateParents

        Catch ex As Exception
            Throw ex
        Finally
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If

        End Try

    End Function


    ''' <summary>
    ''' Builds parameters for dbo.uspVendorSearch from only the arguments supplied. Nothing or ""
    ''' leaves a parameter out. For id and code list arguments, "0" is also treated as no filter.
    ''' Exactly one result shape is sent, chosen from the four Object flags in order: vendor, vendor
    ''' list item, corporate parent, schedule training. The first flag that is a boxed Boolean True
    ''' wins, so a string "True" does not count. If none qualifies, an ApplicationException is
    ''' thrown before any database call.
    ''' </summary>
    Public Function Search(Optional ByVal pCorporateParentIds As String = Nothing, Optional ByVal pOwnerFirstName As String = Nothing, Optional ByVal pOwnerLastName As String = Nothing, Optional ByVal pOwnerMiddleInitial As String = Nothing, Optional ByVal pStatusCodes As String = Nothing, Optional ByVal pZipCode As String = Nothing, Optional ByVal pCityCode As String = Nothing, Optional ByVal pCountyCode As String = Nothing, Optional ByVal pTradeName As String = Nothing, Optional ByVal pPeerGroupCodes As String = Nothing, Optional ByVal pFoodStampNumbers As String = Nothing, Optional ByVal pStampNumbers As String = Nothing, Optional ByVal pVendorIds As String = Nothing, Optional ByVal pOwnerTelephone As String = Nothing, Optional ByVal pOwnerSSN As String = Nothing, Optional ByVal pStoreTypeIds As String = Nothing, Optional ByVal pAreaIds As String = Nothing, Optional ByVal pOrderByColumns As String = Nothing, Optional ByVal pReturnVendorColumns As Object = Nothing, Optional ByVal pReturnVendorListItemColumns As Object = Nothing, Optional ByVal pReturnCorporateParentColumns As Object = Nothing, Optional ByVal pReturnScheduleTrainingColumns As Object = Nothing) As DataSet

        Dim lSQLCommand As SqlCommand = Nothing
        Dim lDataSet As DataSet

        Try

            lSQLCommand = New SqlCommand("dbo.uspVendorSearch")
            lSQLCommand.CommandType = CommandType.StoredProcedure

            With lSQLCommand.Parameters

                If Not pCorporateParentIds Is Nothing AndAlso pCorporateParentIds.Length > 0 AndAlso pCorporateParentIds <> "0" Then
                    .Add("@pCorporateParentIds", SqlDbType.VarChar).Value = pCorporateParentIds
                End If

                If Not pOwnerFirstName Is Nothing AndAlso pOwnerFirstName.Length > 0 Then
                    .Add("@pOwnerFirstName", SqlDbType.VarChar).Value = pOwnerFirstName
                End If

                If Not pOwnerLastName Is Nothing AndAlso pOwnerLastName.Length > 0 Then
                    .Add("@pOwnerLastName", SqlDbType.VarChar).Value = pOwnerLastName
                End If

                If Not pOwnerMiddleInitial Is Nothing AndAlso pOwnerMiddleInitial.Length > 0 Then
                    .Add("@pOwnerMiddleInitial", SqlDbType.VarChar).Value = pOwnerMiddleInitial
                End If

                If Not pStatusCodes Is Nothing AndAlso pStatusCodes.Length > 0 AndAlso pStatusCodes <> "0" Then
                    .Add("@pStatusCodes", SqlDbType.VarChar).Value = pStatusCodes
                End If

                If Not pZipCode Is Nothing AndAlso pZipCode.Length > 0 Then
                    ' Zip codes lose dashes and spaces. A nine-digit code whose last four digits
                    ' are "0000" is cut to five. Example: "12345-0000" becomes "123450000" and
                    ' then "12345", while "12345-6789" stays "123456789".
                    pZipCode = pZipCode.Replace("-", "").Replace(" ", "")
                    If pZipCode.Trim.Length = 9 AndAlso pZipCode.Substring(5, 4) = "0000" Then pZipCode = pZipCode.Substring(0, 5)
                    .Add("@pZipCode", SqlDbType.VarChar).Value = pZipCode
                End If

                If Not pCityCode Is Nothing AndAlso pCityCode.Length > 0 Then
                    .Add("@pCityCode", SqlDbType.VarChar).Value = pCityCode
                End If

                If Not pCountyCode Is Nothing AndAlso pCountyCode.Length > 0 Then
                    .Add("@pCountyCode", SqlDbType.VarChar).Value = pCountyCode
                End If

                If Not pTradeName Is Nothing AndAlso pTradeName.Length > 0 Then
                    .Add("@pTradeName", SqlDbType.VarChar).Value = pTradeName
                End If

                If Not pPeerGroupCodes Is Nothing AndAlso pPeerGroupCodes.Length > 0 AndAlso pPeerGroupCodes <> "0" Then
                    .Add("@pPeerGroupCodes", SqlDbType.VarChar).Value = pPeerGroupCodes
                End If

                If Not pFoodStampNumbers Is Nothing AndAlso pFoodStampNumbers.Length > 0 AndAlso pFoodStampNumbers <> "0" Then
                    .Add("@pFoodStampNumbers", SqlDbType.VarChar).Value = pFoodStampNumbers
                End If

                If Not pStampNumbers Is Nothing AndAlso pStampNumbers.Length > 0 AndAlso pStampNumbers <> "0" Then
                    .Add("@pStampNumbers", SqlDbType.VarChar).Value = pStampNumbers
                End If

                If Not pVendorIds Is Nothing AndAlso pVendorIds.Length > 0 AndAlso pVendorIds <> "0" Then
                    .Add("@pVendorIds", SqlDbType.VarChar).Value = pVendorIds
                End If

                If Not pOwnerTelephone Is Nothing AndAlso pOwnerTelephone.Length > 0 Then
                    ' Phone formatting characters are stripped, so "(555) 010-1234" is sent as
                    ' "5550101234".
                    pOwnerTelephone = pOwnerTelephone.Replace("(", "").Replace(")", "").Replace("-", "").Replace(" ", "")
                    .Add("@pOwnerTelephone", SqlDbType.VarChar).Value = pOwnerTelephone
                End If

                If Not pOwnerSSN Is Nothing AndAlso pOwnerSSN.Length > 0 Then
                    ' Dashes and spaces are removed so the SSN is sent as digits only.
                    pOwnerSSN = pOwnerSSN.Replace("-", "").Replace(" ", "")
                    .Add("@pOwnerSSN", SqlDbType.VarChar).Value = pOwnerSSN
                End If

                If Not pStoreTypeIds Is Nothing AndAlso pStoreTypeIds.Length > 0 Then
                    .Add("@pStoreTypeIds", SqlDbType.VarChar).Value = pStoreTypeIds
                End If

                If Not pAreaIds Is Nothing AndAlso pAreaIds.Length > 0 Then
                    .Add("@pAreaIds", SqlDbType.VarChar).Value = pAreaIds
                End If

                If TypeOf pReturnVendorColumns Is Boolean AndAlso CBool(pReturnVendorColumns) = True Then
                    ' With Option Strict off, True And 1 is evaluated as -1 And 1 = 1, so the bit
                    ' parameter receives 1.
                    .Add("@pReturnVendorColumns", SqlDbType.Bit).Value = CByte(pReturnVendorColumns And 1)
                    ' The dataset and table names come from the collection and item type names,
                    ' and the column list comes from the same mapping. This lets the procedure
                    ' return a result that matches the vendor types.
                    .Add("@pDatasetName", SqlDbType.VarChar).Value = GetType(Vendors_App).Name
                    .Add("@pTableNames", SqlDbType.VarChar).Value = GetType(Vendor_App).Name
                    .Add("@pSelectColumns", SqlDbType.VarChar).Value = DBUtil.GetColumnsForSelect(VendorMapping.GetMappings)
                ElseIf TypeOf pReturnVendorListItemColumns Is Boolean AndAlso CBool(pReturnVendorListItemColumns) = True Then
                    .Add("@pReturnVendorListItemColumns", SqlDbType.Bit).Value = CByte(pReturnVendorListItemColumns And 1)
                    .Add("@pDatasetName", SqlDbType.VarChar).Value = GetType(VendorListItems).Name 'VendorListItems
                    .Add("@pTableNames", SqlDbType.VarChar).Value = GetType(VendorListItem).Name 'VendorListItem
                    .Add("@pSelectColumns", SqlDbType.VarChar).Value = DBUtil.GetColumnsForSelect(VendorListItemMapping.GetMappings)
                ElseIf TypeOf pReturnCorporateParentColumns Is Boolean AndAlso CBool(pReturnCorporateParentColumns) = True Then
                    ' A typed dataset instance is created only to read its dataset name and first
                    ' table name, and is disposed at End Using. No @pSelectColumns is sent in this
                    ' branch.
                    Using lDataSchema As DataSet = New dsCorporateParentAC
                        .Add("@pReturnCorporateParentColumns", SqlDbType.Bit).Value = CByte(pReturnCorporateParentColumns And 1)
                        .Add("@pDatasetName", SqlDbType.VarChar).Value = lDataSchema.DataSetName
                        .Add("@pTableNames", SqlDbType.VarChar).Value = lDataSchema.Tables(0).TableName
                    End Using
                ElseIf TypeOf pReturnScheduleTrainingColumns Is Boolean AndAlso CBool(pReturnScheduleTrainingColumns) = True Then
                    .Add("@pReturnScheduleTrainingColumns", SqlDbType.Bit).Value = CByte(pReturnScheduleTrainingColumns And 1)
                    .Add("@pDatasetName", SqlDbType.VarChar).Value = GetType(VendorTrainingListItems).Name 'VendorTrainingListItems
                    .Add("@pTableNames", SqlDbType.VarChar).Value = GetType(VendorTrainingListItem).Name 'VendorTrainingListItem
                    .Add("@pSelectColumns", SqlDbType.VarChar).Value = DBUtil.GetColumnsForSelect(VendorTrainingListItemMapping.GetMappings)
                Else
                    Throw New ApplicationException("Unable to determine what columns to return.")
                End If

            End With

            ' A command on a connection with a pending local transaction must carry that
            ' transaction or SqlClient refuses to run it. Both branches otherwise execute the same
            ' way.
            If DBHelper.inTransaction = True Then
                lSQLCommand.Transaction = DBHelper.Transaction
                lDataSet = DBUtil.ExecuteDataSet(lSQLCommand, DBHelper.DatabaseConnection)
            Else
                lDataSet = DBUtil.ExecuteDataSet(lSQLCommand, DBHelper.DatabaseConnection)
            End If

            ' The procedure result is not returned directly; it goes through
            ' DBUtil.TransformDataSet with table index 0 and True first.
            Return DBUtil.TransformDataSet(lDataSet, 0, True)

        Catch ex As Exception
            ' A failure here rolls back the caller's whole open transaction, not only this search,
            ' before the exception is rethrown.
            If DBHelper.inTransaction = True Then
                DBHelper.RollbackTrans()
            End If
            Throw ex
        Finally
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
            ' The command is disposed on every exit path, including the ApplicationException
            ' thrown while parameters are built.
            If Not lSQLCommand Is Nothing Then
                lSQLCommand.Dispose()
                lSQLCommand = Nothing
            End If
        End Try

    End Function


    ''' <summary>
    ''' Unfiltered read into the combo item collection through its mapping.
    ''' </summary>
    Public Function GetVendorsForComboBox() As VendorComboItems
        Dim lVendors As VendorComboItems

        Try
            lVendors = New VendorComboItems
            DBHelper.Search(VendorComboItemMapping.GetMappings, lVendors)

            Return lVendors
        Catch ex As Exception
            Throw ex
        Finally
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    Public Function GetVendorsForComboBoxEnrolledAndTerminated() As VendorComboItemsWithStatus
        Dim lVendors As VendorComboItemsWithStatus
        Dim sqlstmt As String

        Try
            lVendors = New VendorComboItemsWithStatus

            ' Fixed query: only vendors whose CURRENTSTATUS is 3 or 4, sorted by stamp number and
            ' then trade name.
            sqlstmt = "Select VendorID,TRADENAME,STAMPNUMBER,CURRENTSTATUS FROM VENDOR WHERE CURRENTSTATUS IN (3,4) order by stampnumber,tradename"
            Load(DBHelper, sqlstmt, lVendors)

            Return lVendors

        Catch ex As Exception
            Throw ex

        Finally
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Unlike GetInvAuditLists, the VendorId filter is added without checking for an empty value.
    ''' </summary>
    Public Function GetOtherWicProgramsServed(ByVal vendorId As String) As OtherWicProgramsServedListItems

        Dim lSearchFilters As New Filters
        Dim lResult As New OtherWicProgramsServedListItems

        Try
            lSearchFilters.Add(New Filter("VendorId", OperatorType.Equal, vendorId))

            DBHelper.Search(OtherWicProgramsServedListItemMapping.GetMappings, lResult, lSearchFilters)

            Return lResult
        Catch ex As Exception
            Throw ex
        Finally
            lSearchFilters = Nothing
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Builds events from the dataset returned by GetEventTree. If that dataset has no VendorEvent
    ''' table, the result is an empty VendorEvents collection.
    ''' </summary>
    Public Function GetVendorEvents(Optional ByVal pVendorIds As String = Nothing, Optional ByVal pEventIds As String = Nothing) As VendorEvents
        Dim lVendorEvents As VendorEvents = Nothing
        Dim lVendorEvent As VendorEvent
        Dim lDataSet As DataSet = Nothing
        Dim lTranslator As Translator = Nothing

        Try

            lVendorEvents = New VendorEvents

            lDataSet = GetEventTree(pVendorIds, pEventIds)

            If Not lDataSet Is Nothing AndAlso lDataSet.Tables.Contains("VendorEvent") Then

                Using lNewDataSet As New DataSet
                    ' The VendorEvent table is copied because a DataTable can belong to only one
                    ' DataSet. The new dataset is named VendorEvents so its XML root matches the
                    ' collection the Translator fills.
                    lNewDataSet.DataSetName = "VendorEvents"
                    lNewDataSet.Tables.Add(lDataSet.Tables("VendorEvent").Copy)

                    lTranslator = New Translator
                    lTranslator.fromXML(lNewDataSet.GetXml, lVendorEvents)

                End Using

                For Each lVendorEvent In lVendorEvents
                    ' Follow-up activities for each event are built from the same event-tree
                    ' dataset passed as the third argument, rather than by a new query per event.
                    ' After that, CopyCurrentKeyToOriginalKey runs on the event.
                    lVendorEvent.FollowupActivities = GetFollowupActivities(lVendorEvent.EventId, True, lDataSet)
                    CopyCurrentKeyToOriginalKey(lVendorEvent)
                Next
            End If

        Catch ex As Exception
            Throw ex
        Finally
            ' Only the dataset is released here. This method has no connection-closing step in its
            ' Finally block.
            If Not lDataSet Is Nothing Then
                'Release all the memory
                lDataSet.Dispose()
                lDataSet = Nothing
            End If
        End Try

        Return lVendorEvents
    End Function

    ''' <summary>
    ''' A recursive CTE gathers the whole follow-up subtree under one id. The first anchor takes
    ''' direct children of that id in FOLLOWUPRELATIONSHIP, and the second takes activities linked
    ''' to an event with that id in EVENTRELATIONSHIP. The recursive part then walks down
    ''' parent-to-child links. Example: event 10 linked to activity 20, which has child 30, returns
    ''' activities 20 and 30 but not 10 itself.
    ''' </summary>
    Public Function GetVendorFollowupCollectionFromID(ByVal OccurenceID As Integer) As FollowupActivities
        Dim sqlstmt As String

        sqlstmt = ""
        sqlstmt += "With t1 (PIC,CID, level) as " & vbCrLf
        sqlstmt += "(" & vbCrLf
        sqlstmt += "select PARENTFOLLOWUPACTIVITYID,CHILDFOLLOWUPACTIVITYID,0 as lvl" & vbCrLf
        sqlstmt += "  from FOLLOWUPRELATIONSHIP " & vbCrLf
        ' The id is an Integer, so it is concatenated into the SQL without quoting.
        sqlstmt = sqlstmt & "      where PARENTFOLLOWUPACTIVITYID = " & OccurenceID & vbCrLf
        sqlstmt += " union all" & vbCrLf
        sqlstmt += " select eventid as PID,FOLLOWUPACTIVITYid as CID,0 as lvl" & vbCrLf
        sqlstmt += "  from EVENTRELATIONSHIP " & vbCrLf
        sqlstmt = sqlstmt & "      where eventid = " & OccurenceID & vbCrLf
        sqlstmt += "   union all " & vbCrLf
        sqlstmt += " select t2.PARENTFOLLOWUPACTIVITYID,t2.CHILDFOLLOWUPACTIVITYID, level+1" & vbCrLf
        sqlstmt += " from FOLLOWUPRELATIONSHIP  t2 inner join t1 on t2.PARENTFOLLOWUPACTIVITYID = t1.CID  ) " & vbCrLf
        sqlstmt += "select * From FOLLOWUPACTIVITY where FOLLOWUPACTIVITYID in (select CID from t1   )" & vbCrLf
        Dim list As New FollowupActivities

        Load(DBHelper, sqlstmt, list)


        Return list
    End Function

    ''' <summary>
    ''' Builds a vendor's event tree in memory from four bulk reads instead of one query per event.
    ''' It reads events, follow-ups, event-to-activity links and activity-to-activity links, then
    ''' wires object references through dictionaries keyed by id.
    ''' </summary>
    Public Function GetVendorEvents2(ByVal VendorId As String) As VendorEvents
        Dim lVendorEvents As New VendorEvents
        Dim lFilters As New Filters
        Dim lEventRelationships As New EventRelationships

        Dim lEvtRels As EventRelationships

        Dim sqlstmt As String
        Try
            lFilters.Add(New Filter("VendorId", OperatorType.Equal, VendorId))

            'All the vendor events by vendor...
            DBHelper.Search(VendorEventMapping.GetMappings, lVendorEvents, lFilters)

            Dim lvndevtsDictionary As New Dictionary(Of Integer, VendorEvent)
            ' ToDictionary throws if two loaded events share an EventId. Distinct only removes
            ' repeats of the same object reference unless VendorEvent overrides equality.
            lvndevtsDictionary = (From x As VendorEvent In lVendorEvents Select x Distinct).ToDictionary(Function(x) x.EventId)

            'All the followups by vendor...
            Dim lFollowups As New FollowupActivities
            DBHelper.Search(FollowupActivityMapping.GetMappings, lFollowups, lFilters)
            Dim lFoupActivtyDictionary As New Dictionary(Of Integer, FollowupActivity)
            ' The follow-up dictionary holds the same objects that are attached to events below. A
            ' child added to its parent here is therefore visible wherever that parent appears.
            lFoupActivtyDictionary = (From x As FollowupActivity In lFollowups Select x Distinct).ToDictionary(Function(x) x.FollowupActivityId)

            Dim lFollRels As FollowupRelationships


            'load all event -->activities //leading for events with multiple activities
            sqlstmt = "select ER.*  from EVENTRELATIONSHIP ER "
            ' The join keeps only links whose activity belongs to this vendor, with the vendor id
            ' quote-doubled inside the literal.
            sqlstmt = sqlstmt + " inner join FOLLOWUPACTIVITY FA on ER.FOLLOWUPACTIVITYID=FA.FOLLOWUPACTIVITYID and FA.VENDORID= '" + Replace(VendorId, "'", "''") + "'"
            lEvtRels = New EventRelationships()
            Load(DBHelper, sqlstmt, lEvtRels)

            'Load all followup with followupType=1 i.e. MultipleActivities
            sqlstmt = "Select FR.* from FOLLOWUPRELATIONSHIP FR"
            ' Child-side join: a parent-child link is loaded when the child activity belongs to
            ' this vendor.
            sqlstmt = sqlstmt + " inner join FOLLOWUPACTIVITY FA on FR.CHILDFOLLOWUPACTIVITYID=FA.FOLLOWUPACTIVITYID and FA.VENDORID= '" + Replace(VendorId, "'", "''") + "'"
            lFollRels = New FollowupRelationships()
            Load(DBHelper, sqlstmt, lFollRels)

            For Each e As EventRelationship In lEvtRels

                ' A link is wired only when both its event and its activity were loaded. Links to
                ' rows outside this vendor's sets are skipped.
                If lvndevtsDictionary.ContainsKey(e.EventId) AndAlso lFoupActivtyDictionary.ContainsKey(e.FollowupActivityId) Then
                    lvndevtsDictionary(e.EventId).FollowupActivities.Add(lFoupActivtyDictionary(e.FollowupActivityId))
                End If
            Next
            For Each f As FollowupRelationship In lFollRels
                ' An activity can end up both in its event's list and nested under its parent
                ' activity, as one shared object.
                If lFoupActivtyDictionary.ContainsKey(f.ParentFollowupActivityId) AndAlso lFoupActivtyDictionary.ContainsKey(f.ChildFollowupActivityId) Then
                    lFoupActivtyDictionary(f.ParentFollowupActivityId).FollowupActivities.Add((lFoupActivtyDictionary(f.ChildFollowupActivityId)))
                End If
            Next

            Return lVendorEvents

        Catch ex As Exception
            Throw ex

        Finally
            ' The Return expression was evaluated before Finally runs, so setting lVendorEvents to
            ' Nothing here does not affect the collection the caller receives.
            lFilters = Nothing
            lEventRelationships = Nothing
            lVendorEvents = Nothing

            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

End Class
