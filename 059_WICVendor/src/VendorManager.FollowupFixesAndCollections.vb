' Reparents, recreates and deletes followup activities, builds the vendor violation and civil
' money penalty report data, reads followup ancestry and claim violation datasets, and saves or
' loads vendor collections. Every method works through the shared DBHelper connection and its
' transaction state. The four writing methods call BeginTrans, run their deletes and saves, and
' then commit; on an exception they roll back and rethrow. The Finally blocks close the connection
' only when no transaction is still open on DBHelper. Commands built here are given
' DBHelper.Transaction when one is active.
Imports System.Text
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common
Imports WIC.Vendor.Mapping

Partial Public Class VendorManager
    Inherits BusinessManagerBase

#Region " Followup Fix Methods "

    '''<summary>
    '''  Moves a Followup Activity to a new Followup or Event 
    '''</summary>
    '''<param name="ChildFollowupID">The Followup Activity to move</param>
    '''<param name="NewParentID">The new parent Followup/Event</param>
    '''<param name="NewParentIsAnEvent">Is the Followup Activity inheriting from an event or other FA</param>
    '''<param name="OldParentID">The parent Followup/Event that it should be moved from. </param>
    '''<param name="OldParentIsAnEvent">Is the original parent an event or Followup Activity</param>
    Public Sub MoveFollowup(ByVal ChildFollowupID As Integer, ByVal NewParentID As Integer, ByVal NewParentIsAnEvent As Boolean, ByVal OldParentID As Integer, ByVal OldParentIsAnEvent As Boolean)

        'instatiate relationships objects
        Dim FARelationship As FollowupRelationship
        Dim ERRelationship As EventRelationship

        ' The delete of the old link and the insert of the new link share one transaction. If the
        ' save fails, the deletion is rolled back and the activity keeps its old parent rather
        ' than ending up with none.
        DBHelper.BeginTrans()
        Try
            'Remove the Followup Activity from the original parent
            If OldParentIsAnEvent Then
                'delete the event relationship to the original event
                ERRelationship = New EventRelationship
                ' Only the two key columns are filled in. The object serves to identify, for
                ' DeleteBeforeLoad, the row that links this child to the old event.
                ERRelationship.EventId = OldParentID
                ERRelationship.FollowupActivityId = ChildFollowupID

                DeleteBeforeLoad(DBHelper, ERRelationship)
            Else
                'delete the Followup relationship to the original Followup Activity
                FARelationship = New FollowupRelationship
                ' Likewise, only the parent and child IDs are set, which identifies the
                ' followup-to-followup link that is removed.
                FARelationship.ParentFollowupActivityId = OldParentID
                FARelationship.ChildFollowupActivityId = ChildFollowupID

                DeleteBeforeLoad(DBHelper, FARelationship)
            End If

            'save the new relationship
            If NewParentIsAnEvent Then
                'save the event relationship so that the parent is the new event
                ERRelationship = New EventRelationship
                ' A fresh object is built for the insert, so the saved link carries just the new
                ' parent and the unchanged child ID.
                ERRelationship.EventId = NewParentID
                ERRelationship.FollowupActivityId = ChildFollowupID

                DBHelper.Save(ERRelationship)
            Else
                'save the Followup relationship so that the parent is the new Followup Activity
                FARelationship = New FollowupRelationship
                FARelationship.ParentFollowupActivityId = NewParentID
                FARelationship.ChildFollowupActivityId = ChildFollowupID

                DBHelper.Save(FARelationship)
            End If

            ' The commit is reached only after both the removal and the new save have succeeded.
            DBHelper.CommitTrans()
        Catch ex As Exception
            ' The rollback runs only while a transaction is still open, and the exception is then
            ' rethrown. This method has no Finally, so it leaves the connection as DBHelper holds
            ' it.
            If DBHelper.inTransaction Then
                DBHelper.RollbackTrans()
            End If
            Throw ex
        End Try
    End Sub

    '''<summary>
    '''  Moves a Followup Activity to a new Followup or Event
    '''</summary>
    '''<param name="Activity">The XML Definition of the Followup Activity to move and copy</param>
    '''<param name="Type">The type of the Followup Activity to be moved</param>
    '''<param name="NewParentID">The new parent Followup/Event</param>
    '''<param name="IsEvent">(true) Is the Parent an Event, (false) Is the parent an agreement</param>
    Public Function DeleteAndCreateNewActivity(ByVal Activity As String, ByVal Type As FollowupActivitiesTypeEnum, ByVal NewParentID As Integer, ByVal IsEvent As Boolean) As FollowupActivity

        'Create a translator to convert from xml
        Dim xlat As Translator = New Translator
        Dim newFollowupActivity As FollowupActivity
        Dim LMATelephoneCall As TelephoneCall

        'Get the XLAT of the object
        newFollowupActivity = New FollowupActivity()
        ' The XML is turned into a FollowupActivity whose FollowUpActivityId names the existing
        ' record. That record is deleted below, and this same object is then saved again as a new
        ' record.
        xlat.fromXML(Activity, newFollowupActivity)

        DBHelper.BeginTrans()
        ' The telephone call row is read before DeleteFollowupActivityDataRecords removes the
        ' type-specific data, so its values survive to be inserted again under the new ID.
        Try
            'Instantiate a new telephone call
            LMATelephoneCall = New TelephoneCall()

            'Get the type specific records
            LMATelephoneCall = GetTelephoneCall(newFollowupActivity.FollowUpActivityId)

            'Remove the Relationships
            DBHelper.ExecuteNonQuery("DELETE FROM EVENTRELATIONSHIP WHERE FOLLOWUPACTIVITYID = " & newFollowupActivity.FollowUpActivityId)
            ' Rows where this activity is the child are removed from both relationship tables.
            ' FOLLOWUPRELATIONSHIP rows where it is the parent are not touched by these
            ' statements.
            DBHelper.ExecuteNonQuery("DELETE FROM FOLLOWUPRELATIONSHIP WHERE CHILDFOLLOWUPACTIVITYID = " & newFollowupActivity.FollowUpActivityId)

            'Remove the FollowupActivity main record
            DBHelper.ExecuteNonQuery("DELETE FROM FOLLOWUPACTIVITY WHERE FOLLOWUPACTIVITYID = " & newFollowupActivity.FollowUpActivityId)

            'Remove the type specific records
            DeleteFollowupActivityDataRecords(newFollowupActivity.FollowUpActivityId, Type)

            'Set all the IDs to IsNew
            CopyObjectAsNew(newFollowupActivity)
            ' Both objects are marked only after their rows are gone, so the saves below insert
            ' rather than update. The telephone call object is marked even when Type is not
            ' TelephoneCall.
            CopyObjectAsNew(LMATelephoneCall)


            'Save the main record to generate a new Followupactivityid
            If newFollowupActivity.IsNew OrElse newFollowupActivity.PropertyValuesHaveChanged Then
                ' This save must come before SaveRelationship and the telephone call save, because
                ' both use the ID it produces. For example, if old ID 120 is deleted and the
                ' insert yields 345, the parent link and TelephoneCallId both receive 345.
                SaveFollowupActivityWithUserIDFix(newFollowupActivity)
            End If

            ' IsEvent is passed straight through to SaveRelationship, which links NewParentID to
            ' the new activity ID.
            SaveRelationship(NewParentID, newFollowupActivity.FollowUpActivityId, IsEvent)

            ' Only TelephoneCall has its type-specific record written back. LetterSent has an
            ' empty branch, and any other type matches no case, so their type-specific rows
            ' deleted above are not recreated here.
            Select Case Type
                Case FollowupActivitiesTypeEnum.TelephoneCall
                    'Put the newFollowupActivity.FollowUpActivityID in the foreignkey. 
                    LMATelephoneCall.TelephoneCallId = newFollowupActivity.FollowUpActivityId

                    If LMATelephoneCall.IsNew OrElse LMATelephoneCall.PropertyValuesHaveChanged Then
                        DBHelper.Save(LMATelephoneCall)
                    End If

                Case FollowupActivitiesTypeEnum.LetterSent
            End Select

            DBHelper.CommitTrans()
            ' The returned object carries the newly generated ID, not the one in the incoming XML,
            ' so callers need to use this ID from now on.
            Return newFollowupActivity
        Catch ex As Exception
            If DBHelper.inTransaction Then
                DBHelper.RollbackTrans()
            End If
            Throw ex
        Finally
            ' After a commit or a rollback no transaction remains, so the connection is closed
            ' here.
            If (Not DBHelper.inTransaction) AndAlso (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then DBHelper.DatabaseConnection.Close()
        End Try
    End Function


    '''<summary>
    ''' Delete a followup activity
    '''</summary>
    '''<param name="FollowupActivityID">The Followup Activity ID</param>
    '''<param name="Type">The Followup Activity Type</param>
    Public Sub DeleteEventFollowupByActivityID(ByVal FollowupActivityID As Integer, ByVal Type As Integer)

        Try
            ' The same delete sequence as in DeleteAndCreateNewActivity runs here, but nothing is
            ' re-created. The integer Type is cast to the enum when it is passed to
            ' DeleteFollowupActivityDataRecords.
            DBHelper.BeginTrans()

            'Remove the Relationships
            DBHelper.ExecuteNonQuery("DELETE FROM EVENTRELATIONSHIP WHERE FOLLOWUPACTIVITYID = " & FollowupActivityID)
            ' Again, only links in which this activity is the child are removed.
            DBHelper.ExecuteNonQuery("DELETE FROM FOLLOWUPRELATIONSHIP WHERE CHILDFOLLOWUPACTIVITYID = " & FollowupActivityID)

            'Remove the FollowupActivity main record
            DBHelper.ExecuteNonQuery("DELETE FROM FOLLOWUPACTIVITY WHERE FOLLOWUPACTIVITYID = " & FollowupActivityID)

            'Remove the type specific records
            DeleteFollowupActivityDataRecords(FollowupActivityID, CType(Type, FollowupActivitiesTypeEnum))

            ' The three deletes and the type-specific cleanup are committed as one unit.
            DBHelper.CommitTrans()
        Catch ex As Exception
            ' Unlike the other catch blocks, this rollback is not guarded by an inTransaction
            ' check.
            DBHelper.RollbackTrans()
            Throw ex
        Finally
            If (Not DBHelper.inTransaction) AndAlso (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then DBHelper.DatabaseConnection.Close()
        End Try

    End Sub

#End Region

#Region " VendorViolation Report "

    ''' <summary>
    '''    The function fetches the data needed for Vendor Violation Report.
    ''' </summary>
    ''' <param name="StartDate">Start date</param>
    ''' <param name="EndDate">End date</param>
    ''' <param name="Status">Status</param>
    ''' <param name="Criterion">Criterion</param>
    ''' <param name="CriterionItems">Criterion Items</param>
    Public Function GetVendorViolationReportData(ByVal StartDate As Date, ByVal EndDate As Date, ByVal Status As String, ByVal Criterion As String, ByVal CriterionItems As String) As VendorViolationReportItems

        Dim xlat As DRALENIA.BPDS.DataAccess.Translator = Nothing
        Dim cmd As SqlClient.SqlCommand = Nothing
        Dim ds As DataSet = Nothing
        Dim Translator As New DataSetTranslator
        Dim sortString As String = String.Empty
        Dim VendorViolationReportItemsCol As New VendorViolationReportItems

        Dim Vendors As String = Nothing
        Dim CorporateParents As String = Nothing
        Dim PeerGroups As String = Nothing
        Dim Counties As String = Nothing
        Dim ZIPCodes As String = Nothing
        Dim GeographicAreas As String = Nothing
        Dim StaffMembers As String = Nothing
        Dim ListFieldName As String = String.Empty


        Try

            ' Criterion decides two things: the column used both for sorting and for
            ' CriterionValue, and which one of the seven list parameters carries CriterionItems.
            ' The other six lists stay Nothing and are sent as DBNull. A Criterion value outside
            ' these seven cases leaves every list unset.
            Select Case Criterion 'Find list fieldname
                Case "Vendors"
                    ListFieldName = "VENDORID"
                    Vendors = CriterionItems
                Case "Corporate Parents"
                    ListFieldName = "CORPORATEPARENTID"
                    CorporateParents = CriterionItems
                Case "Peer Groups"
                    ListFieldName = "PEERGROUP"
                    PeerGroups = CriterionItems
                Case "Counties"
                    ListFieldName = "COUNTYCD"
                    Counties = CriterionItems
                Case "ZIP Codes"
                    ListFieldName = "PHYSICALZIPCODE"

                    ' Hyphens and spaces are stripped from ZIP lists. For example, "12345-6789,
                    ' 54321" becomes "123456789,54321" before it is sent.
                    CriterionItems = CriterionItems.Replace("-", "")
                    CriterionItems = CriterionItems.Replace(" ", "")

                    ZIPCodes = CriterionItems
                Case "Geographic Areas"
                    ListFieldName = "AREAID"
                    GeographicAreas = CriterionItems
                Case "Staff Members"
                    ListFieldName = "USERID"
                    StaffMembers = CriterionItems
            End Select

            cmd = New SqlClient.SqlCommand("dbo.uspGetVendorViolationReportItems")

            With cmd
                .CommandType = CommandType.StoredProcedure

                ' The dates are sent as yyyy-MM-ddT00:00:00, which the server reads the same under any date setting.
                .Parameters.Add("@pStartDate", SqlDbType.VarChar).Value = StartDate.ToString("yyyy-MM-dd'T00:00:00'", System.Globalization.CultureInfo.InvariantCulture)
                .Parameters.Add("@pEndDate", SqlDbType.VarChar).Value = EndDate.ToString("yyyy-MM-dd'T00:00:00'", System.Globalization.CultureInfo.InvariantCulture)
                ' A Status of "0" is sent as DBNull; any other value goes to the procedure as
                ' given.
                .Parameters.Add("@pStatusCode", SqlDbType.Char).Value = IIf(Status = "0", DBNull.Value, Status)
                ' In VB, comparing a String with = Nothing treats Nothing as an empty string. Both
                ' an unset list and an empty CriterionItems are therefore sent as DBNull.
                .Parameters.Add("@pVendorIds", SqlDbType.Char).Value = IIf(Vendors = Nothing, DBNull.Value, Vendors)
                .Parameters.Add("@pCorporateParentIds", SqlDbType.Char).Value = IIf(CorporateParents = Nothing, DBNull.Value, CorporateParents)
                .Parameters.Add("@pPeerGroupCodes", SqlDbType.Char).Value = IIf(PeerGroups = Nothing, DBNull.Value, PeerGroups)
                .Parameters.Add("@pCountyCodes", SqlDbType.Char).Value = IIf(Counties = Nothing, DBNull.Value, Counties)
                .Parameters.Add("@pZipCodes", SqlDbType.Char).Value = IIf(ZIPCodes = Nothing, DBNull.Value, ZIPCodes)
                .Parameters.Add("@pAreaIds", SqlDbType.Char).Value = IIf(GeographicAreas = Nothing, DBNull.Value, GeographicAreas)
                .Parameters.Add("@pUserIds", SqlDbType.Char).Value = IIf(StaffMembers = Nothing, DBNull.Value, StaffMembers)

                ' Both branches run the same call. The only difference is that the command is
                ' first attached to DBHelper's open transaction, so it can run on that connection
                ' while the transaction is active.
                If DBHelper.inTransaction Then
                    .Transaction = DBHelper.Transaction
                    ds = DBUtil.ExecuteDataSet(cmd, DBHelper.DatabaseConnection)
                Else
                    ds = DBUtil.ExecuteDataSet(cmd, DBHelper.DatabaseConnection)
                End If

            End With


            ' When the procedure returns no rows, the method returns an empty collection, not
            ' Nothing.
            If Not ds Is Nothing AndAlso ds.Tables(0).Rows.Count > 0 Then

                '************** UCID 463 Changes **************
                Dim dvDataView As DataView = ds.Tables(0).DefaultView
                ' With Criterion "Counties", the sort becomes "COUNTYCD ASC, STAMPNUMBER ASC,
                ' OCCURREDDATE DESC, CLASSIFICATION ASC, VIOLATIONTYPEID ASC". Rows are grouped by
                ' county, then by stamp, with the newest violations first within each stamp.
                Dim sort As String = ListFieldName & " ASC, STAMPNUMBER ASC, OCCURREDDATE DESC, CLASSIFICATION ASC, VIOLATIONTYPEID ASC"
                dvDataView.Sort = sort
                Dim drD As DataRowView
                ' Each sorted row becomes one report item. A DBNull column leaves the matching
                ' property at its default value.
                For Each drD In dvDataView
                    Dim VendorViolationReportItem As New VendorViolationReportItem
                    With VendorViolationReportItem
                        .Criterion = Criterion
                        ' CriterionValue is read from the grouping column, so for "Vendors" it
                        ' holds the same value as VendorID.
                        If Not IsDBNull(drD.Item(ListFieldName)) Then
                            .CriterionValue = CStr(drD.Item(ListFieldName))
                        End If
                        If Not IsDBNull(drD.Item("STAMPNUMBER")) Then
                            .StampNumber = CStr(drD.Item("STAMPNUMBER"))
                        End If
                        If Not IsDBNull(drD.Item("VENDORID")) Then
                            .VendorID = CStr(drD.Item("VENDORID"))
                        End If
                        If Not IsDBNull(drD.Item("TRADENAME")) Then
                            .TradeName = CStr(drD.Item("TRADENAME"))
                        End If
                        If Not IsDBNull(drD.Item("CLASSIFICATION")) Then
                            .Classification = CStr(drD.Item("CLASSIFICATION"))
                        End If
                        If Not IsDBNull(drD.Item("VIOLATIONTYPEID")) Then
                            .ViolationTypeCode = CStr(drD.Item("VIOLATIONTYPEID"))
                        End If
                        If Not IsDBNull(drD.Item("OCCURREDDATE")) Then
                            .OccurredDate = CDate(drD.Item("OCCURREDDATE"))
                        End If
                        If Not IsDBNull(drD.Item("PARENTDESC")) Then
                            .EventActivity = CStr(drD.Item("PARENTDESC"))
                        End If
                        If Not IsDBNull(drD.Item("FINEASSESSED")) Then
                            .FineAssessed = CDec(drD.Item("FINEASSESSED"))
                        End If
                        If Not IsDBNull(drD.Item("SANCTIONPOINTS")) Then
                            .SanctionPoints = CInt(drD.Item("SANCTIONPOINTS"))
                        End If
                    End With

                    VendorViolationReportItemsCol.Add(VendorViolationReportItem)
                Next
                '************** End UCID 463 Changes **************

            End If


            Return VendorViolationReportItemsCol

        Catch ex As Exception
            ' Although this method starts no transaction, a failure rolls back any transaction
            ' that is open on DBHelper.
            If DBHelper.inTransaction Then
                DBHelper.RollbackTrans()
            End If
            Throw ex
        Finally
            If (Not DBHelper.inTransaction) AndAlso (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then DBHelper.DatabaseConnection.Close()
            ' The command is disposed whether the query succeeded or failed.
            If cmd IsNot Nothing Then
                cmd.Dispose()
                cmd = Nothing
            End If
            xlat = Nothing
            ds = Nothing
        End Try

    End Function

#End Region

#Region " CMPs Report "
    Public Function GetCMPsReportData(ByVal StartDate As Date, ByVal EndDate As Date) As CivilMoneyPenaltyListItems
        Dim ci As CivilMoneyPenaltyListItems = New CivilMoneyPenaltyListItems
        Dim searchFilters As Filters = New Filters

        Try
            ' The two PenaltyDate filters are joined with And and both are inclusive, so penalties
            ' dated exactly on StartDate or EndDate are included.
            searchFilters.Add(New Filter("PenaltyDate", OperatorType.GreaterThanOrEqualTo, StartDate), ComparerType.And)
            searchFilters.Add(New Filter("PenaltyDate", OperatorType.LessThanOrEqualTo, EndDate), ComparerType.And)

            ' DBHelper.Search uses the civil money penalty mappings to fill ci with the rows that
            ' match both filters.
            DBHelper.Search(CivilMoneyPenaltyListItemMapping.GetMappings(), ci, searchFilters)

            Return ci
        Catch ex As Exception
            Throw ex
        Finally
            searchFilters = Nothing

            If (Not DBHelper.inTransaction) AndAlso (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then DBHelper.DatabaseConnection.Close()
        End Try
    End Function
#End Region

#Region " Incentive Compensation "

    Public Function GetAncestorEventFollowup(ByVal VendorID As String, ByVal ParentID As Integer, ByVal WithViolations As Boolean, Optional ByVal AncestorIDs As String = Nothing) As DataSet

        Dim cmd As SqlClient.SqlCommand = Nothing
        Dim da As SqlClient.SqlDataAdapter
        Dim ds As New DataSet
        da = New SqlClient.SqlDataAdapter

        Try
            cmd = New SqlClient.SqlCommand("uspVendorGetAncestorEventFollowup", DBHelper.DatabaseConnection)

            With cmd
                .CommandType = CommandType.StoredProcedure
                .Parameters.Add("@pVendorID", SqlDbType.VarChar, 100).Value = VendorID
                .Parameters.Add("@pParentID", SqlDbType.VarChar, 300).Value = ParentID
                ' Exactly one of the two optional parameters is added. True sends @pWithViolations
                ' = 1 and no ancestor list; False sends AncestorIDs and no violations flag.
                If WithViolations = True Then
                    .Parameters.Add("@pWithViolations", SqlDbType.Bit, 1).Value = 1
                Else
                    .Parameters.Add("@pAncestors", SqlDbType.VarChar, 300).Value = AncestorIDs
                End If
            End With

            ' The command is attached to DBHelper's connection, and the adapter fills a new
            ' DataSet with whatever result sets the procedure returns.
            With da
                .SelectCommand = cmd
                .Fill(ds)
            End With

            Return ds

        Catch ex As Exception
            Throw ex
        Finally
            If (Not DBHelper.inTransaction) AndAlso (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then DBHelper.DatabaseConnection.Close()
            If cmd IsNot Nothing Then cmd.Dispose()
        End Try
    End Function

    Public Function GetFollowupActivitiesForAncestor(ByVal AncestorID As String, Optional ByVal ActivitiesIDs As String = Nothing) As DataSet

        Dim ds As DataSet
        Dim activities As FollowupActivities = Nothing
        Dim xlat As Translator = New Translator
        Dim dv As DataView = Nothing
        Dim sql As New Text.StringBuilder
        Dim expresion As String = Nothing
        Dim cmd As SqlClient.SqlCommand = Nothing

        Try
            ' Note: Currently the assumption is that only Followup Activities of the type "Incentive Compensation"
            ' are terminus of ancestry.  If this changes, the query will have to change.
            sql.Append("WITH T1 (PARENTID, CHILDID, LEVEL) " & vbCrLf)
            sql.Append("     AS (SELECT PARENTFOLLOWUPACTIVITYID        AS PID, " & vbCrLf)
            sql.Append("                CHILDFOLLOWUPACTIVITYID         AS CID, " & vbCrLf)
            sql.Append("                0                               AS LVL " & vbCrLf)
            sql.Append("         FROM   FOLLOWUPRELATIONSHIP " & vbCrLf)
            sql.Append("         WHERE  PARENTFOLLOWUPACTIVITYID = @pAncestorID " & vbCrLf)
            sql.Append("         UNION ALL " & vbCrLf)
            sql.Append("         SELECT EVENTID                         AS PID, " & vbCrLf)
            sql.Append("                FOLLOWUPACTIVITYID              AS CID, " & vbCrLf)
            sql.Append("                0                               AS LVL " & vbCrLf)
            sql.Append("         FROM   EVENTRELATIONSHIP " & vbCrLf)
            sql.Append("         WHERE  EVENTID  = @pAncestorID " & vbCrLf)
            sql.Append("         UNION ALL " & vbCrLf)
            sql.Append("         SELECT     T2.PARENTFOLLOWUPACTIVITYID AS PID, " & vbCrLf)
            sql.Append("                    T2.CHILDFOLLOWUPACTIVITYID  AS CID, " & vbCrLf)
            sql.Append("                    LEVEL + 1                   AS LVL " & vbCrLf)
            sql.Append("         FROM       FOLLOWUPRELATIONSHIP T2 " & vbCrLf)
            sql.Append("         INNER JOIN T1                      ON  T2.PARENTFOLLOWUPACTIVITYID = T1.CHILDID) " & vbCrLf)
            sql.Append("SELECT * " & vbCrLf)
            sql.Append("FROM   FOLLOWUPACTIVITY " & vbCrLf)
            sql.Append("WHERE  FOLLOWUPACTIVITYID IN (SELECT CHILDID " & vbCrLf)
            sql.Append("                              FROM   T1) " & vbCrLf)

            cmd = New SqlClient.SqlCommand(sql.ToString)
            ' A Nothing AncestorID is sent as an empty string rather than as NULL.
            cmd.Parameters.Add("@pAncestorID", SqlDbType.VarChar).Value = If(AncestorID, String.Empty)
            If DBHelper.inTransaction Then
                cmd.Transaction = DBHelper.Transaction
            End If
            ds = DBUtil.ExecuteDataSet(cmd, DBHelper.DatabaseConnection)

            expresion = "TYPE"

            dv = New DataView(ds.Tables(0))

            ' The filter tests the TYPE column, and ActivitiesIDs must already include its
            ' parentheses. For example, "(12,15)" yields "TYPE IN (12,15)". When ActivitiesIDs is
            ' Nothing or empty, all descendants are kept.
            If Not String.IsNullOrEmpty(ActivitiesIDs) Then dv.RowFilter = expresion & " IN " & ActivitiesIDs & ""

            Using pds As New DataSet

                pds.DataSetName = "FollowupActivities"
                ' A copy of the filtered rows is put into a new DataSet named FollowupActivities,
                ' and that DataSet is what is returned.
                pds.Tables.Add(dv.ToTable().Copy)

                activities = New FollowupActivities
                xlat.fromXML(pds.GetXml, activities)

                Return pds
            End Using

        Catch ex As Exception
            Throw ex
        Finally
            If (Not DBHelper.inTransaction) AndAlso (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then DBHelper.DatabaseConnection.Close()
            xlat = Nothing
            If dv IsNot Nothing Then dv.Dispose()
            dv = Nothing
            If cmd IsNot Nothing Then cmd.Dispose()
        End Try
    End Function

#End Region

#Region " Vendor Detail Screen "

    ''' <summary>
    '''     Adding vendor claim associated violations.
    ''' </summary>
    ''' <param name="VendorID">Vendor ID</param>
    Public Function AddVendorClaimAssociatedViolations(ByVal VendorID As String) As DataSet

        Dim cmd As SqlClient.SqlCommand = Nothing
        Dim da As SqlClient.SqlDataAdapter
        Dim ds As New DataSet
        da = New SqlClient.SqlDataAdapter

        Try
            cmd = New SqlClient.SqlCommand("uspAddVendorClaimAssociatedViolations", DBHelper.DatabaseConnection)

            With cmd
                .CommandType = CommandType.StoredProcedure
                ' The parameter size is 6, so ADO.NET sends at most six characters of VendorID.
                .Parameters.Add("@VendorID", SqlDbType.VarChar, 6).Value = VendorID
            End With


            ' The procedure is run through the adapter's Fill, and each result set it produces
            ' becomes a table in the returned DataSet.
            With da
                .SelectCommand = cmd
                .Fill(ds)
            End With

            Return ds

        Catch ex As Exception
            Throw ex
        Finally
            If (Not DBHelper.inTransaction) AndAlso (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then DBHelper.DatabaseConnection.Close()
            If cmd IsNot Nothing Then cmd.Dispose()
        End Try
    End Function

#End Region

#Region "Vendor Collection methods"

    Public Function GetVendorCollectionByID(ByVal CollectionID As Integer) As VendorCollection

        Dim loadedCollection As New VendorCollection
        Dim searchFilters As Filters = New Filters
        Try
            ' Only the key is set here; DBHelper.Load fills the remaining fields of the collection
            ' by its CollectionID.
            loadedCollection.CollectionID = CollectionID
            DBHelper.Load(loadedCollection)

            Return loadedCollection
        Catch ex As Exception
            Throw ex
        Finally
            searchFilters = Nothing
            If (Not DBHelper.inTransaction) AndAlso (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then DBHelper.DatabaseConnection.Close()
        End Try
    End Function

    Public Function SaveVendorCollection(ByVal StartDate As Date, ByVal ParentId As Integer, ByVal IsEvent As Boolean, ByVal Collection As VendorCollection) As FollowupActivity

        Dim VendorCollectionFollowupActivity As FollowupActivity

        Try
            ' The steps depend on each other in order: the followup activity is saved first, its
            ' ID becomes the collection's key, and the parent link is then made to that same ID.
            ' All three share one transaction.
            DBHelper.BeginTrans()
            VendorCollectionFollowupActivity = New FollowupActivity

            With VendorCollectionFollowupActivity
                .VendorId = Collection.VendorID
                ' The activity record is created with only its vendor, this fixed type value and
                ' StartDate set before it is saved.
                .Type = 65
                .StartDate = StartDate
            End With

            VendorCollectionFollowupActivity = SaveFollowupActivity(VendorCollectionFollowupActivity)

            ' The collection takes the activity's ID as its own key. For example, if the activity
            ' is saved as 501, CollectionID becomes 501 and SaveRelationship links the parent to
            ' 501.
            Collection.CollectionID = VendorCollectionFollowupActivity.FollowUpActivityId
            DBHelper.Save(Collection)

            SaveRelationship(ParentId, Collection.CollectionID, IsEvent)

            DBHelper.CommitTrans()

        Catch ex As Exception
            DBHelper.RollbackTrans()
            Throw ex
        Finally
            If (Not DBHelper.inTransaction) AndAlso (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then DBHelper.DatabaseConnection.Close()
        End Try

        ' The returned activity is the object that SaveFollowupActivity returned, carrying the ID
        ' that the collection now shares.
        Return VendorCollectionFollowupActivity
    End Function

    Private Sub DeleteVendorCollection(ByVal CollectionID As Integer)
        Try

            Dim Collection As VendorCollection = New VendorCollection
            ' The collection is reloaded by ID, and that loaded object is what DBHelper.Delete
            ' receives. This method begins no transaction of its own.
            Collection = GetVendorCollectionByID(CollectionID)
            DBHelper.Delete(Collection)
            Collection = Nothing

        Catch ex As Exception
            Throw ex
        Finally
            If (Not DBHelper.inTransaction) AndAlso (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then DBHelper.DatabaseConnection.Close()
        End Try
    End Sub

#End Region


End Class
