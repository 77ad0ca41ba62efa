' Server-side operations of the vendor manager: saving retail item edits, building food package
' report data, looking up and deleting occurrences (events and follow-up activities), reading and
' updating compliance-buy food instrument records, checking whether retail items or corporate
' parents are referenced, and checking logos. Every method works through the shared DBHelper
' connection and its optional open transaction. Most methods attach a command to that transaction
' when one is open, and close the connection in Finally only when no transaction remains.
' DeleteOccurence drives a chain: GetOccurenceAndActivities asks IsOccurenceAnEvent, then loads
' either the event with its follow-ups or the follow-up with its parent link, and hands the parent
' data to DeleteEventFollowup.
Imports System.data.sqlclient
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common
Imports Wic.FoodInstruments
Imports WIC.Vendor.Mapping
Imports wic.vendor.BusinessObjects
Imports WIC.Reporting
Imports WIC.FoodInstruments.Mapping
Imports WIC.Vqs.BusinessObjects
Imports WIC.Vqs.BusinessObjects.Mapping


Partial Public Class VendorManager
    Inherits BusinessManagerBase


    ''' <summary>
    ''' Applies the Added, Modified and Deleted rows of ChangedRecords to RetailItems, in that
    ''' order, inside one transaction, then removes template links to inactive items. It returns the
    ''' same table it received; AcceptChanges is not called, so the row states are left as they
    ''' were.
    ''' </summary>
    Public Function SaveRetailItems(ByVal ChangedRecords As DataTable) As DataTable
        Dim added As DataTable
        Dim updated As DataTable
        Dim deleted As DataTable
        Dim sb As Text.StringBuilder = New Text.StringBuilder
        Try
            DBHelper.BeginTrans()
            Dim dr As DataRow
            Dim dc As DataColumn
            Dim dRow As DataRow
            Dim drow_d As DataRow
            ' GetChanges returns Nothing, not an empty table, when no row has the requested state,
            ' hence the IsNothing checks.
            added = ChangedRecords.GetChanges(DataRowState.Added)

            If Not IsNothing(added) Then
                sb.Length = 0
                ' Every added row becomes one tuple of a single multi-row insert. Values are
                ' appended in the order of added.Columns, filtered by the Select Case, so the
                ' table's order for these four columns must match the insert's column list.
                ' Columns with other names are skipped.
                sb.AppendLine("insert into RetailItems (DistributionItemID,Description,Size,Active,CreateUserID,CreateDtTm) values ")
                For Each dr In added.Rows
                    sb.Append("(")
                    For Each dc In added.Columns
                        Select Case dc.ColumnName.ToLower
                            Case "distributionitemid"
                                ' CInt and CDec throw on DBNull, which lands in the Catch and
                                ' rolls back the whole save.
                                sb.Append(CStr(CInt(dr(dc))) & ",")
                            Case "description"
                                ' Doubling single quotes keeps an apostrophe inside the text from
                                ' ending the SQL literal: Mom's Bread is written as 'Mom''s
                                ' Bread'.
                                sb.Append("'" & CStr(dr(dc)).Replace("'", "''") & "',")
                            Case "size"
                                sb.Append(CStr(CDec(dr(dc))) & ",")
                            Case "active"
                                ' Only inserts default a null Active to 'Y'; the update path
                                ' applies CStr directly, which throws on DBNull.
                                If IsDBNull(dr(dc)) Then
                                    sb.Append("'Y',")
                                Else
                                    sb.Append("'" & CStr(dr(dc)).Replace("'", "''") & "',")
                                End If
                        End Select
                    Next
                    ' Each tuple ends with the current user and the server time, followed by a
                    ' comma that separates it from the next tuple.
                    sb.Append("'" & DBHelper.User & "', GETDATE()),")

                Next
                If added.Rows.Count > 0 Then
                    ' Drops the comma after the last tuple: text ending in "(...),(...)," becomes
                    ' "(...),(...)".
                    sb.Length -= 1
                    DBHelper.ExecuteNonQuery(sb.ToString)
                End If
            End If

            updated = ChangedRecords.GetChanges(DataRowState.Modified)
            If Not IsNothing(updated) Then
                sb.Length = 0
                For Each dRow In updated.Rows
                    ' One UPDATE per modified row; all of them are collected into one batch, each
                    ' ended by a semicolon, and sent in a single call. Each SET item ends in a
                    ' comma, which the ModifyUserID assignment after it absorbs, so no trimming is
                    ' needed here.
                    sb.AppendLine("update RetailItems set ")
                    For Each dc In updated.Columns
                        Select Case dc.ColumnName.ToLower
                            Case "distributionitemid"
                                sb.Append(dc.ColumnName & " = " & CStr(CInt(dRow(dc))) & ",")
                            Case "description"
                                sb.Append(dc.ColumnName & " = '" & CStr(dRow(dc)).Replace("'", "''") & "',")
                            Case "size"
                                sb.Append(dc.ColumnName & " = " & CStr(CDec(dRow(dc))) & ",")
                            Case "active"
                                sb.Append(dc.ColumnName & " = '" & CStr(dRow(dc)).Replace("'", "''") & "',")
                        End Select
                    Next
                    sb.AppendLine("ModifyUserID = '" & DBHelper.User & "', ModifyDtTm = GETDATE()")
                    ' RetailItemID must be a column of the table; it picks the row and is never
                    ' placed in the SET list.
                    sb.AppendLine("where RetailItemID = " & CStr(CInt(dRow("RetailItemID"))) & ";")


                Next

                If updated.Rows.Count > 0 Then
                    DBHelper.ExecuteNonQuery(sb.ToString)
                End If
            End If

            deleted = ChangedRecords.GetChanges(DataRowState.Deleted)
            If Not IsNothing(deleted) Then
                sb.Length = 0
                ' All deleted ids go into one IN list. The fields of a deleted row can only be
                ' read through the Original version, which is why DataRowVersion.Original is used.
                sb.Append("delete RetailItems where RetailItemID in (")

                For Each drow_d In deleted.Rows
                    sb.Append(CStr(CInt(drow_d("RetailItemID", DataRowVersion.Original))) & ",")
                Next
                If deleted.Rows.Count > 0 Then
                    ' With ids 4 and 9 the text is "delete RetailItems where RetailItemID in
                    ' (4,9," and becomes "...in (4,9);" after trimming and closing.
                    sb.Length -= 1
                    sb.Append(");")
                    DBHelper.ExecuteNonQuery(sb.ToString)
                End If

            End If

            ' Runs on every save, even one with no changes. It removes items that are inactive in
            ' the database from active templates, whether they were deactivated by this save or
            ' earlier, and it shares the transaction, so it rolls back together with the edits.
            DBHelper.ExecuteNonQuery("Delete from TemplateItem where RetailItemId in (select retailitemid from retailitems where active='N') and TemplateId in(select TemplateId from Template where Active='Y')")

            DBHelper.CommitTrans()

        Catch ex As Exception
            ' A failure in any step undoes all of them. The bare Throw keeps the original stack
            ' trace.
            DBHelper.RollbackTrans()
            Throw
        Finally
            ' The shared connection is closed only when no transaction is still open on it; the
            ' same check ends most methods below.
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

        Return ChangedRecords

    End Function

    ''' <summary>
    ''' Runs the report procedure, renames its first two result tables, syncs them against the typed
    ''' dataset and merges the result into a new instance. If fewer than two tables come back, an
    ''' empty typed dataset is returned rather than Nothing.
    ''' </summary>
    Public Function GetDefaultFoodPackageReportData() As dsDefaultFoodPackageReportData
        Dim sp As String
        Dim ds As DataSet = Nothing
        Dim dsResults As DataSet = Nothing
        Dim retailFPdata As dsDefaultFoodPackageReportData

        Try

            retailFPdata = New dsDefaultFoodPackageReportData



            sp = "uspGetDefaultFoodPackageReportData"
            ds = DBHelper.ExecuteDataSet(sp)

            If ds IsNot Nothing AndAlso ds.Tables.Count > 1 Then
                ' The tables are renamed before syncing and merging because DataSet.Merge matches
                ' tables by name, so these names decide which typed tables receive the rows.
                ds.Tables(0).TableName = "FoodPackageData"
                ds.Tables(1).TableName = "DataByPeerGroup"

                dsResults = DBUtil.SyncWithTypedDataSet(ds, retailFPdata, Nothing)

                retailFPdata.Merge(dsResults)

            End If

        Catch ex As Exception
            Throw
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
        Return retailFPdata
    End Function
    ''' <summary>
    ''' Runs the image-delete procedure for an occurrence. If a transaction is already open, the
    ''' command joins it and leaves the commit to whoever opened it; otherwise the method opens,
    ''' uses and commits its own transaction.
    ''' </summary>
    Public Sub DeleteDocument(ByVal pOccurenceId As Integer)

        Dim sqlComm As SqlCommand = Nothing

        Try
            sqlComm = New SqlCommand("dbo.uspVendorDeleteVendorImage")
            With sqlComm
                .CommandType = CommandType.StoredProcedure
                .Parameters.Add("@pOccurenceId", SqlDbType.Int).Value = pOccurenceId
            End With

            If DBHelper.inTransaction Then
                sqlComm.Transaction = DBHelper.Transaction
                DBUtil.ExecuteNonQuery(sqlComm, DBHelper.DatabaseConnection)
            Else
                sqlComm.Transaction = DBHelper.BeginTrans()
                DBUtil.ExecuteNonQuery(sqlComm, DBHelper.DatabaseConnection)
                DBHelper.CommitTrans()
            End If

        Catch ex As Exception

            ' Rolls back whichever transaction is open, so a caller's other pending work in that
            ' transaction is undone as well before the error propagates.
            If DBHelper.inTransaction Then DBHelper.RollbackTrans()
            Throw ex

        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If

            If sqlComm IsNot Nothing Then
                sqlComm.Dispose()
                sqlComm = Nothing
            End If

        End Try


    End Sub
    ''' <summary>
    ''' Fills a dataset from the procedure and copies each row of the first table into a
    ''' MonitorResource. Null columns become "", False or Date.MinValue; MonitorResourceId has no
    ''' null handling. The command is not attached to any open transaction, and the Finally closes
    ''' an open connection without checking transaction state.
    ''' </summary>
    Public Function GetMonitorResourcesByFeature(ByVal featureid As Integer) As MonitorResources
        Dim cmd As SqlCommand
        Dim adapter As New SqlDataAdapter
        Dim ds As New DataSet
        Dim resources As New MonitorResources
        Dim resource As MonitorResource
        Dim idx As Integer

        cmd = Nothing
        Try
            cmd = New SqlCommand("uspVendorGetMonitorResourcesByFeature", DBHelper.DatabaseConnection)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.Add("@FEATUREID", SqlDbType.Int, 10).Value = featureid

            With adapter
                .SelectCommand = cmd
                .Fill(ds)
            End With

            ' With no rows, an empty collection is returned, not Nothing.
            If ds.Tables(0).Rows.Count > 0 Then
                For idx = 0 To ds.Tables(0).Rows.Count - 1
                    resource = New MonitorResource
                    resource.MonitorResourceId = CInt(ds.Tables(0).Rows(idx)("MonitorResourceId"))
                    ' Each nullable column is read through IIf, then converted. ResourceTypeId is
                    ' kept as text even though it is named as an id.
                    resource.UserId = CStr(IIf(ds.Tables(0).Rows(idx)("UserId") Is DBNull.Value, "", ds.Tables(0).Rows(idx)("UserId")))
                    resource.ResourceName = CStr(IIf(ds.Tables(0).Rows(idx)("ResourceName") Is DBNull.Value, "", ds.Tables(0).Rows(idx)("ResourceName")))
                    resource.ResourceTypeId = CStr(IIf(ds.Tables(0).Rows(idx)("ResourceTypeId") Is DBNull.Value, "", ds.Tables(0).Rows(idx)("ResourceTypeId")))
                    resource.ResourceTypeDescription = CStr(IIf(ds.Tables(0).Rows(idx)("ResourceTypeDescription") Is DBNull.Value, "", ds.Tables(0).Rows(idx)("ResourceTypeDescription")))
                    resource.IsActive = CBool(IIf(ds.Tables(0).Rows(idx)("IsActive") Is DBNull.Value, False, ds.Tables(0).Rows(idx)("IsActive")))
                    resource.IsNoDelete = CBool(IIf(ds.Tables(0).Rows(idx)("IsNoDelete") Is DBNull.Value, False, ds.Tables(0).Rows(idx)("IsNoDelete")))
                    resource.CreateUserId = CStr(IIf(ds.Tables(0).Rows(idx)("CreateUserId") Is DBNull.Value, "", ds.Tables(0).Rows(idx)("CreateUserId")))
                    resource.CreateDate = CDate(IIf(ds.Tables(0).Rows(idx)("CreateDate") Is DBNull.Value, Date.MinValue, ds.Tables(0).Rows(idx)("CreateDate")))
                    resource.ModifyUserId = CStr(IIf(ds.Tables(0).Rows(idx)("ModifyUserId") Is DBNull.Value, "", ds.Tables(0).Rows(idx)("ModifyUserId")))
                    resource.ModifyDate = CDate(IIf(ds.Tables(0).Rows(idx)("ModifyDate") Is DBNull.Value, Date.MinValue, ds.Tables(0).Rows(idx)("ModifyDate")))
                    resources.Add(resource)
                Next
            End If


        Catch ex As Exception
            Throw ex
        Finally
            If DBHelper.DatabaseConnection IsNot Nothing AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
            If Not cmd Is Nothing Then cmd.Dispose()
            adapter.Dispose()


        End Try

        Return resources

    End Function

    ''' <summary>
    ''' Loads the occurrence only to learn its id, whether it is an event and its parent, then
    ''' passes those to DeleteEventFollowup. There is no Catch; lookup or delete failures reach the
    ''' caller unchanged.
    ''' </summary>
    Public Sub DeleteOccurence(ByVal pOccurenceId As Integer)

        Dim oc As Occurence = Nothing

        Try

            oc = GetOccurenceAndActivities(pOccurenceId)

            DeleteEventFollowup(oc.OccurenceID, oc.IsEvent, oc.ParentIsAnEvent, oc.ParentID)

        Finally
            oc = Nothing

        End Try

    End Sub

    ''' <summary>
    ''' Returns True only when the procedure's scalar is a Boolean True. A null, no row, or a
    ''' non-Boolean value such as an integer 1 all give False, which sends GetOccurenceAndActivities
    ''' down the follow-up path. Both branches make the same call; the only difference is attaching
    ''' the open transaction.
    ''' </summary>
    Public Function IsOccurenceAnEvent(ByVal pOccurenceId As Integer) As Boolean

        Dim sqlComm As SqlCommand = Nothing
        Dim s As Object = Nothing

        Try
            sqlComm = New SqlCommand("dbo.uspVendorIsOccurenceAnEvent")
            With sqlComm
                .CommandType = CommandType.StoredProcedure
                .Parameters.Add("@pOccurenceId", SqlDbType.Int).Value = pOccurenceId
            End With


            If DBHelper.inTransaction Then
                sqlComm.Transaction = DBHelper.Transaction
                s = DBUtil.ExecuteScalar(sqlComm, DBHelper.DatabaseConnection)
            Else
                s = DBUtil.ExecuteScalar(sqlComm, DBHelper.DatabaseConnection)
            End If

            ' Returning from inside Try still runs the Finally, so the connection check and the
            ' command disposal happen on this path too.
            If TypeOf s Is Boolean Then Return CBool(s)

        Catch ex As Exception

            If DBHelper.inTransaction Then
                DBHelper.RollbackTrans()
            End If
            Throw ex

        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
            If Not sqlComm Is Nothing Then
                sqlComm.Dispose()
                sqlComm = Nothing
            End If

        End Try

        Return False

    End Function

    ''' <summary>
    ''' Loads the event, then its tree, and builds the follow-up activities from that tree. When no
    ''' event is found it returns Nothing without querying the tree. When the tree is Nothing the
    ''' event gets an empty collection, so callers can iterate it without a null check.
    ''' </summary>
    Public Function GetEventAndActivities(ByVal pEventId As Integer) As VendorEvent

        Dim oc As VendorEvent = Nothing
        Dim ds As DataSet = Nothing

        Try

            oc = GetEvent(pEventId)

            If Not oc Is Nothing Then

                ds = GetEventTree(Nothing, pEventId, Nothing, Nothing, Nothing)

                If ds IsNot Nothing Then
                    oc.FollowupActivities = GetFollowupActivities(pEventId, True, ds)
                Else
                    oc.FollowupActivities = New FollowupActivities
                End If

            End If

        Catch ex As Exception

            Throw ex

        Finally
            If Not ds Is Nothing Then
                ' The tree dataset is disposed only after GetFollowupActivities has finished
                ' reading it.
                ds.Dispose()
                ds = Nothing
            End If
        End Try

        Return oc

    End Function

    ''' <summary>
    ''' Finds the parent of a follow-up activity. A link to an event wins; FollowupRelationships is
    ''' searched for a parent follow-up only when no event link exists. The returned object carries
    ''' only OccurenceID, and its concrete type (VendorEvent or FollowupActivity) marks the kind of
    ''' parent. It returns Nothing when neither search matches, and uses only the first row when
    ''' several match.
    ''' </summary>
    Private Function GetFollowupParentOccurenceForDeletion(ByVal pFollowupActivityId As Integer) As Occurence

        Dim oc As Occurence = Nothing
        Dim er As EventRelationships = Nothing
        Dim fa As FollowupRelationships = Nothing
        Dim searchFilter As Filters = Nothing

        Try

            searchFilter = New Filters

            ' The same Filters instance is reused for both searches, so it is cleared before each
            ' one to keep the first criterion out of the second search.
            searchFilter.Clear()
            searchFilter.Add(New Filter("FollowupActivityId", OperatorType.Equal, pFollowupActivityId), ComparerType.[And])
            er = New EventRelationships
            ' Search fills er in place with the matching relationship rows.
            DBHelper.Search(EventRelationshipMapping.GetMappings, er, searchFilter)
            If Not er Is Nothing AndAlso er.Count > 0 Then
                Dim eRelationshipObj As EventRelationship = er.Item(0)

                oc = New VendorEvent
                oc.OccurenceID = eRelationshipObj.EventId
                Return oc
            End If


            searchFilter.Clear()
            searchFilter.Add(New Filter("ChildFollowupActivityId", OperatorType.Equal, pFollowupActivityId), ComparerType.[And])
            fa = New FollowupRelationships
            DBHelper.Search(FollowupRelationshipMapping.GetMappings, fa, searchFilter)
            If Not fa Is Nothing AndAlso fa.Count > 0 Then
                Dim fupRealtionshipObj As FollowupRelationship = fa.Item(0)
                oc = New FollowupActivity
                oc.OccurenceID = fupRealtionshipObj.ParentFollowupActivityId
                Return oc
            End If

        Catch ex As Exception
            Throw ex
        Finally
            If Not searchFilter Is Nothing Then
                searchFilter.Clear()
                searchFilter = Nothing
            End If

            If Not er Is Nothing Then
                er.Clear()
                er = Nothing
            End If

            If Not fa Is Nothing Then
                fa.Clear()
                fa = Nothing
            End If
        End Try


        Return Nothing

    End Function

    ''' <summary>
    ''' Loads the follow-up activity and, when a parent exists, copies the parent's id and its
    ''' IsEvent flag onto it. IsEvent is read from the stub built by
    ''' GetFollowupParentOccurenceForDeletion, whose only other set field is OccurenceID. Without a
    ''' parent, both fields stay as GetFollowupActivity left them.
    ''' </summary>
    Public Function GetFollowupAndActivities(ByVal pFollowupActivityId As Integer) As FollowupActivity

        Dim oc As Occurence
        Dim parentOc As Occurence

        oc = GetFollowupActivity(pFollowupActivityId)

        parentOc = GetFollowupParentOccurenceForDeletion(pFollowupActivityId)

        If Not parentOc Is Nothing Then
            oc.ParentID = parentOc.OccurenceID
            oc.ParentIsAnEvent = parentOc.IsEvent
        End If


        Return CType(oc, FollowupActivity)

    End Function

    ''' <summary>
    ''' Chooses the loader from IsOccurenceAnEvent, so any id it does not report as an event is
    ''' treated as a follow-up activity.
    ''' </summary>
    Public Function GetOccurenceAndActivities(ByVal pOccurenceId As Integer) As Occurence

        If IsOccurenceAnEvent(pOccurenceId) Then

            Return GetEventAndActivities(pOccurenceId)

        Else

            Return GetFollowupAndActivities(pOccurenceId)

        End If


    End Function

    ''' <summary>
    ''' Returns "id,EducationalBuy" for a serial number; for example, id 12 with EducationalBuy "X"
    ''' gives "12,X".
    ''' </summary>
    Public Function GetComplainceBuyFI(ByVal benefitNumber As Integer) As String

        Dim sql As String = String.Empty
        Dim dbResult As String

        Try
            sql = "Select (convert(VARCHAR,COMPLIANCEBUYFIID) + ',' + EducationalBuy) as SerialNoDetails from COMPLIANCEBUYFI where serialno = " & benefitNumber

            dbResult = CStr(DBHelper.ExecuteScalar(sql))

            ' VB string equality treats Nothing as equal to "", so a missing result is also
            ' returned as "".
            If dbResult = "" Then Return ""

            Return dbResult

        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then

                DBHelper.DatabaseConnection.Close()
            End If

        End Try

    End Function

    ''' <summary>
    ''' Returns the first record whose FoodInstrumentId matches, or Nothing when there is none.
    ''' </summary>
    Public Function GetComplianceBuyFI(ByVal FoodInstrumentId As Integer) As ComplianceBuyFI
        Dim complianceBuyFIs As New ComplianceBuyFIS
        Dim sf As New Filters

        Try
            sf.Add(New Filter("FoodInstrumentId", OperatorType.Equal, FoodInstrumentId), ComparerType.[And])
            DBHelper.Search(ComplianceBuyFIMapping.GetMappings, complianceBuyFIs, sf)
            If complianceBuyFIs.Count = 0 Then
                Return Nothing
            Else
                Return complianceBuyFIs(0)
            End If
        Catch ex As Exception
            Throw ex
        Finally
            sf = Nothing
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Parameterized update of one record's educational-buy value. It joins an open transaction but
    ''' never commits on its own; without a transaction the statement stands alone.
    ''' </summary>
    Public Sub SaveComplianceBuyFI(ByVal complianceBuyFIID As String, ByVal educationalBuy As String)
        Dim sql As String = String.Empty
        Dim sqlComm As SqlCommand = Nothing

        Try

            sql = "update  COMPLIANCEBUYFI set educationalBuy = @educationalBuy where COMPLIANCEBUYFIID = @complianceBuyFIID"

            sqlComm = New SqlCommand(sql)
            ' If() turns Nothing into an empty string before it is bound, so the parameter always
            ' carries a value.
            sqlComm.Parameters.AddWithValue("@educationalBuy", If(educationalBuy, String.Empty))
            sqlComm.Parameters.AddWithValue("@complianceBuyFIID", complianceBuyFIID)
            If DBHelper.inTransaction Then
                sqlComm.Transaction = DBHelper.Transaction
            End If

            DBUtil.ExecuteNonQuery(sqlComm, DBHelper.DatabaseConnection)
        Catch ex As Exception

            DBHelper.RollbackTrans()
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then

                DBHelper.DatabaseConnection.Close()
            End If

            If sqlComm IsNot Nothing Then
                sqlComm.Dispose()
                sqlComm = Nothing
            End If

        End Try
    End Sub

    ''' <summary>
    ''' Checks four tables in order and stops at the first nonzero count. For example, 0 rows in
    ''' templateitem and 3 in VendorPriceRetail give True, and the two pending tables are never
    ''' queried. There is no Catch, so query errors propagate after the Finally runs.
    ''' </summary>
    Public Function IsRetailItemInUse(retailItemId As Integer) As Boolean

        Dim sql As String = String.Empty
        Dim dbResult As Integer

        Try
            sql = "select count(*) from templateitem where retailitemid=" & retailItemId

            dbResult = CInt(DBHelper.ExecuteScalar(sql))

            If dbResult = 0 Then
                sql = "select count(*) from VendorPriceRetail where retailitemid=" & retailItemId
                dbResult = CInt(DBHelper.ExecuteScalar(sql))
            End If

            If dbResult = 0 Then
                sql = "select count(*) from VendorPriceRetailPending where retailitemid=" & retailItemId
                dbResult = CInt(DBHelper.ExecuteScalar(sql))
            End If

            If dbResult = 0 Then
                sql = "select count(*) from CorporatePriceRetailPending where retailitemid=" & retailItemId
                dbResult = CInt(DBHelper.ExecuteScalar(sql))
            End If

            If dbResult > 0 Then

                Return True
            End If

            Return False

        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function


    ''' <summary>
    ''' True when CorporatePriceListPending has at least one row for the corporate parent.
    ''' </summary>
    Public Function IsCorporateParentZonesUse(corporateParentId As Integer) As Boolean

        Dim sql As String = String.Empty
        Dim dbResult As Integer

        Try
            sql = "select count(*) from CorporatePriceListPending where CorporateParentId=" & corporateParentId
            dbResult = CInt(DBHelper.ExecuteScalar(sql))
            If dbResult > 0 Then

                Return True
            End If

            Return False
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function


    ''' <summary>
    ''' Lists base food categories that have at least one active distribution item. The rows are
    ''' ordered by PRICESURVEYSORTVALUE, not by the returned sortvalue column. The new DataSet
    ''' created here is replaced by the query result.
    ''' </summary>
    Public Function GetBaseFoodCategories() As DataSet
        Try
            Dim ds As DataSet = New DataSet
            ds = DBHelper.ExecuteDataSet("select BASEFOODCATEGORYID,DESCRIPTION,sortvalue " & _
                                " from BASEFOODCATEGORY" & _
                                " where BASEFOODCATEGORYID in" & _
                                " (select DISTINCT BASEFOODCATEGORYID from FOODDISTRIBUTIONITEM" & _
                                " where ACTIVE='Y')" & _
                                " ORDER BY PRICESURVEYSORTVALUE ASC")
            Return ds
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.DatabaseConnection Is Nothing AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Each criterion is passed only when it is present and non-empty; a logo id that is not
    ''' numeric is dropped without raising an error. With no arguments, the procedure runs with no
    ''' parameters at all.
    ''' </summary>
    Public Function CheckLogo(Optional pLogoID As String = Nothing, Optional pDescription As String = Nothing, Optional pSHA512Hash As Byte() = Nothing) As DataSet
        Dim sqlComm As SqlCommand = Nothing
        Dim results As DataSet = Nothing

        Try
            sqlComm = New SqlCommand("dbo.uspVendorCheckLogoParameters")
            With sqlComm
                .CommandType = CommandType.StoredProcedure
                If (pLogoID IsNot Nothing AndAlso pLogoID.Length > 0 AndAlso IsNumeric(pLogoID)) Then
                    .Parameters.Add("@pLogoID", SqlDbType.Int).Value = CInt(pLogoID)
                End If
                If (pDescription IsNot Nothing AndAlso pDescription.Length > 0) Then
                    .Parameters.Add("@pDescription", SqlDbType.VarChar).Value = pDescription
                End If
                If (pSHA512Hash IsNot Nothing AndAlso pSHA512Hash.Length > 0) Then
                    .Parameters.Add("@pSHA512Hash", SqlDbType.VarBinary).Value = pSHA512Hash
                End If
            End With

            If DBHelper.inTransaction Then
                sqlComm.Transaction = DBHelper.Transaction
                results = DBUtil.ExecuteDataSet(sqlComm, DBHelper.DatabaseConnection)
            Else
                results = DBUtil.ExecuteDataSet(sqlComm, DBHelper.DatabaseConnection)
            End If
            ' The dataset and its first table always get the fixed names Results and Result,
            ' whatever the procedure named them.
            If results IsNot Nothing Then
                results.DataSetName = "Results"
                If results.Tables.Count > 0 Then results.Tables(0).TableName = "Result"
            End If
        Catch ex As Exception
            If (DBHelper.inTransaction) Then
                DBHelper.RollbackTrans()
            End If
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
            If sqlComm IsNot Nothing Then
                sqlComm.Dispose()
                sqlComm = Nothing
            End If
        End Try

        Return results

    End Function

End Class
