' Reads vendor owner rows from the v_Owner view into Owner objects, deletes events and follow-up
' activities together with their relationship trees, and fetches the event tree through a stored
' procedure. Every method works through the shared DBHelper connection and transaction. Each
' method closes the connection in its Finally block only when no transaction is open, so a caller
' running inside a transaction keeps its connection. Deletion flows from DeleteEventFollowup into
' the recursive DeleteFollowupWithChildren, which removes relationship links and data records
' before each activity row.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Security
Imports WIC.Common
Imports WIC.Utilities
Imports WIC.Reporting
Imports WIC.Vendor.Mapping
Imports System.Security.Principal
Imports WIC.BusinessObjects
Imports WIC.BusinessRules
Imports WIC.PrineTix

Partial Public Class VendorManager
    Inherits WIC.Common.BusinessManagerBase
#Region " Public Methods "

#Region " Vendor Owner "
    ''' <summary>
    ''' Only the first matching row is read. When nothing matches, the new, unfilled Owner is
    ''' returned instead of Nothing, so callers must check its fields rather than test for Nothing.
    ''' </summary>
    Public Function GetOwner(ByVal OwnerID As String) As Owner

        Dim aOwner As New Owner
        Dim sSQL As String
        Dim ds As DataSet
        Dim dr As DataRow

        Try
            sSQL = "SELECT * FROM v_Owner WHERE ContactCrossRefID = @OwnerID"
            Dim sqlCmd As New SqlClient.SqlCommand(sSQL)
            ' ADO.NET requires a command on a connection with a pending local transaction to carry
            ' that transaction, otherwise ExecuteDataSet would throw.
            If DBHelper.inTransaction Then sqlCmd.Transaction = DBHelper.Transaction
            ' A Nothing OwnerID is sent as an empty string, so the parameter always has a value
            ' and the query simply matches no row.
            sqlCmd.Parameters.Add("@OwnerID", SqlDbType.VarChar).Value = If(OwnerID, String.Empty)
            ds = DBUtil.ExecuteDataSet(sqlCmd, DBHelper.DatabaseConnection)
            ' Any missing dataset, table or row skips the mapping and leaves aOwner with its
            ' defaults.
            If Not ds Is Nothing AndAlso ds.Tables.Count > 0 AndAlso ds.Tables(0).Rows.Count > 0 Then
                dr = ds.Tables(0).Rows(0)

                With aOwner
                    ' Each column is copied only when it is not DBNull, so null columns keep the
                    ' Owner property defaults; values are converted late-bound from Object to the
                    ' property types.
                    If Not IsDBNull(dr("ContactCrossRefID")) Then .OwnerId = dr("ContactCrossRefID")
                    If Not IsDBNull(dr("VendorID")) Then .VendorId = dr("VendorID")
                    If Not IsDBNull(dr("Salutation")) Then .Salutation = dr("Salutation")
                    If Not IsDBNull(dr("LastName")) Then .LastName = dr("LastName")
                    If Not IsDBNull(dr("FirstName")) Then .FirstName = dr("FirstName")
                    If Not IsDBNull(dr("MiddleInitial")) Then .MiddleInitial = dr("MiddleInitial")
                    If Not IsDBNull(dr("Address1")) Then .Address1 = dr("Address1")
                    If Not IsDBNull(dr("Address2")) Then .Address2 = dr("Address2")
                    If Not IsDBNull(dr("City")) Then .City = dr("City")
                    If Not IsDBNull(dr("StateCD")) Then .StateCode = dr("StateCD")

                    If Not IsDBNull(dr("ZIPCode")) Then .ZipCode = dr("ZIPCode")
                    If Not IsDBNull(dr("Telephone")) Then .Telephone = dr("Telephone")
                    If Not IsDBNull(dr("SSN")) Then .SSN = dr("SSN")
                    If Not IsDBNull(dr("NonWICStores")) Then .NonWicStoresCount = dr("NonWICStores")
                    If Not IsDBNull(dr("WICStores")) Then .WicStoresCount = dr("WICStores")
                    If Not IsDBNull(dr("UpdateRecord")) Then .UpdateRecordCode = dr("UpdateRecord")
                    If Not IsDBNull(dr("CreateUserID")) Then .CreateUserId = dr("CreateUserID")
                    If Not IsDBNull(dr("CreateDtTm")) Then .CreateDate = dr("CreateDtTm")
                    If Not IsDBNull(dr("ModifyUserID")) Then .ModifyUserId = dr("ModifyUserID")
                    If Not IsDBNull(dr("ModifyDtTm")) Then .ModifyDate = dr("ModifyDtTm")


                    ' ContactCrossRefID fills both OwnerId above and ContactCrossRefID here, so
                    ' the two properties carry the same value.
                    If Not IsDBNull(dr("ContactCrossRefID")) Then .ContactCrossRefID = dr("ContactCrossRefID")
                    If Not IsDBNull(dr("ContactID")) Then .ContactID = dr("ContactID")
                    If Not IsDBNull(dr("AddressCrossRefID")) Then .AddressCrossRefID = dr("AddressCrossRefID")
                    If Not IsDBNull(dr("AddressID")) Then .AddressID = dr("AddressID")
                End With

            End If


        Catch ex As Exception
            ' Rethrows with the original stack; the Finally block still runs first.
            Throw
        Finally
            ' The connection stays open while a transaction is active so that the enclosing
            ' transaction can keep using it.
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If


        End Try

        Return aOwner

    End Function

    ''' <summary>
    ''' Returns every row of v_Owner with no filter, and an empty Owners collection when there are
    ''' no rows. Unlike GetOwner, it also maps VendorName.
    ''' </summary>
    Public Function GetOwners() As Owners

        Dim aOwner As Owner
        Dim aOwners As New Owners
        Dim sSQL As String
        Dim ds As DataSet
        Dim drOwners As DataRow

        Try
            sSQL = "SELECT * FROM v_Owner"

            ds = DBHelper.ExecuteDataSet(sSQL)
            If Not ds Is Nothing AndAlso ds.Tables.Count > 0 AndAlso ds.Tables(0).Rows.Count > 0 Then
                For Each drOwners In ds.Tables(0).Rows

                    ' A fresh Owner per row is needed because each Add stores the object itself;
                    ' reusing one instance would fill the collection with the last row.
                    aOwner = New Owner

                    With aOwner
                        If Not IsDBNull(drOwners("ContactCrossRefID")) Then .OwnerId = drOwners("ContactCrossRefID")
                        If Not IsDBNull(drOwners("VendorID")) Then .VendorId = drOwners("VendorID")
                        If Not IsDBNull(drOwners("VendorName")) Then .VendorName = drOwners("VendorName")
                        If Not IsDBNull(drOwners("Salutation")) Then .Salutation = drOwners("Salutation")
                        If Not IsDBNull(drOwners("LastName")) Then .LastName = drOwners("LastName")
                        If Not IsDBNull(drOwners("FirstName")) Then .FirstName = drOwners("FirstName")
                        If Not IsDBNull(drOwners("MiddleInitial")) Then .MiddleInitial = drOwners("MiddleInitial")
                        If Not IsDBNull(drOwners("Address1")) Then .Address1 = drOwners("Address1")
                        If Not IsDBNull(drOwners("Address2")) Then .Address2 = drOwners("Address2")
                        If Not IsDBNull(drOwners("City")) Then .City = drOwners("City")
                        If Not IsDBNull(drOwners("StateCD")) Then .StateCode = drOwners("StateCD")

                        If Not IsDBNull(drOwners("ZIPCode")) Then .ZipCode = drOwners("ZIPCode")
                        If Not IsDBNull(drOwners("Telephone")) Then .Telephone = drOwners("Telephone")
                        If Not IsDBNull(drOwners("SSN")) Then .SSN = drOwners("SSN")
                        If Not IsDBNull(drOwners("NonWICStores")) Then .NonWicStoresCount = drOwners("NonWICStores")
                        If Not IsDBNull(drOwners("WICStores")) Then .WicStoresCount = drOwners("WICStores")
                        If Not IsDBNull(drOwners("UpdateRecord")) Then .UpdateRecordCode = drOwners("UpdateRecord")
                        If Not IsDBNull(drOwners("CreateUserID")) Then .CreateUserId = drOwners("CreateUserID")
                        If Not IsDBNull(drOwners("CreateDtTm")) Then .CreateDate = drOwners("CreateDtTm")
                        If Not IsDBNull(drOwners("ModifyUserID")) Then .ModifyUserId = drOwners("ModifyUserID")
                        If Not IsDBNull(drOwners("ModifyDtTm")) Then .ModifyDate = drOwners("ModifyDtTm")


                        If Not IsDBNull(drOwners("ContactCrossRefID")) Then .ContactCrossRefID = drOwners("ContactCrossRefID")
                        If Not IsDBNull(drOwners("ContactID")) Then .ContactID = drOwners("ContactID")
                        If Not IsDBNull(drOwners("AddressCrossRefID")) Then .AddressCrossRefID = drOwners("AddressCrossRefID")
                        If Not IsDBNull(drOwners("AddressID")) Then .AddressID = drOwners("AddressID")

                    End With

                    aOwners.Add(aOwner)

                Next
            End If

        Catch ex As Exception
            Throw
        Finally
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try

        Return aOwners

    End Function

#End Region

    ''' <summary>
    ''' Deletes a node of the event tree. With isEvent set, the node is an event: its links are
    ''' removed, each linked follow-up subtree is deleted, and then its certification steps, data
    ''' records and the event itself are deleted. Otherwise the node is a follow-up activity: it is
    ''' unlinked from a parent event, its sanction points are taken off its parent, and then the
    ''' activity subtree and its certification steps are deleted. parentId and isParentAnEvent are
    ''' read only in the follow-up branch.
    ''' </summary>
    Public Sub DeleteEventFollowup(ByVal selectedNodeId As Integer, ByVal isEvent As Boolean, ByVal isParentAnEvent As Boolean, ByVal parentId As Integer)
        Dim filters As New DRALENIA.BPDS.DataAccess.Filters
        Dim eventRelationships As New EventRelationships
        Dim parentFollowupActivity As New FollowupActivity
        Dim parentTransaction As Boolean
        Dim eventRelationship As EventRelationship


        Try
            ' The method remembers whether the caller already owned a transaction, so it commits
            ' and closes only a transaction it began itself.
            parentTransaction = DBHelper.inTransaction
            If Not DBHelper.inTransaction Then
                DBHelper.BeginTrans()
            End If
            If isEvent Then
                filters.Add(New DRALENIA.BPDS.DataAccess.Filter("EventId", OperatorType.Equal, selectedNodeId), DRALENIA.BPDS.DataAccess.ComparerType.And)
                DBHelper.Search(EventRelationshipMapping.GetMappings, eventRelationships, filters)
                For Each eventRelationship In eventRelationships
                    DBHelper.Delete(eventRelationship)
                    ' One FollowupActivity instance is reused for every relationship; setting the
                    ' id and calling Load overwrites the previous values.
                    parentFollowupActivity.FollowUpActivityId = eventRelationship.FollowupActivityId
                    DBHelper.Load(parentFollowupActivity)
                    DeleteFollowupWithChildren(parentFollowupActivity.FollowUpActivityId)
                Next



                Dim aEvent As New VendorEvent
                aEvent.EventId = selectedNodeId
                ' The event is loaded before deletion so that its Type is available to
                ' DeleteEventDataRecords.
                DBHelper.Load(aEvent)

                DBHelper.ExecuteNonQuery("exec DeleteCompletedCertificationStep " & selectedNodeId & ", NULL;")


                Me.DeleteEventDataRecords(selectedNodeId, aEvent.Type)

                DBHelper.Delete(aEvent)
                aEvent = Nothing

            Else

                If isParentAnEvent Then
                    Dim eventRelationship2 As New EventRelationship
                    eventRelationship2.EventId = parentId
                    eventRelationship2.FollowupActivityId = selectedNodeId
                    DBHelper.Load(eventRelationship2)
                    DBHelper.Delete(eventRelationship2)

                    ' mParentEventID is set only when the deleted follow-up hangs directly under
                    ' an event.
                    mParentEventID = parentId
                End If

                parentFollowupActivity.FollowUpActivityId = selectedNodeId
                ' The activity is loaded before anything is deleted so that its SanctionPoints can
                ' still be subtracted from the parent.
                DBHelper.Load(parentFollowupActivity)

                'reduce the sanctioned points of its parent Event/FollowupActivity
                If isParentAnEvent Then
                    Dim aEvent As VendorEvent = GetEvent(parentId)
                    If Not aEvent Is Nothing Then
                        ' The parent loses exactly the child's points. For example, a parent event
                        ' with 10 points and a child activity with 3 is saved with 7, inside the
                        ' same transaction as the deletion.
                        aEvent.SanctionPoints -= parentFollowupActivity.SanctionPoints
                        SaveEvent(aEvent)
                        aEvent = Nothing
                    End If
                Else
                    ' When the parent is not an event, parentId is treated as a follow-up activity
                    ' id.
                    Dim aFoll As FollowupActivity = Me.GetFollowupActivity(parentId)
                    If Not aFoll Is Nothing Then
                        aFoll.SanctionPoints -= parentFollowupActivity.SanctionPoints
                        SaveFollowupActivity(aFoll)
                        aFoll = Nothing
                    End If
                End If

                ' The activity's own subtree is removed only after the parent's points are
                ' adjusted, because its SanctionPoints were read before this call.
                DeleteFollowupWithChildren(selectedNodeId)

                DBHelper.ExecuteNonQuery("exec DeleteCompletedCertificationStep NULL, " & selectedNodeId & ";")

            End If

            ' The commit happens only when this method started the transaction; an outer caller's
            ' transaction is left for that caller to commit.
            If parentTransaction = False Then
                DBHelper.CommitTrans()
            End If
        Catch ex As Exception
            ' Any open transaction is rolled back here, including one started by the caller.
            If DBHelper.inTransaction Then
                DBHelper.RollbackTrans()
            End If
            Throw ex
        Finally
            ' The connection is closed only when this method owned the transaction and none is
            ' still active.
            If parentTransaction = False Then
                If DBHelper.inTransaction = False Then
                    If DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Deletes a follow-up activity depth first. For each link where the activity is the parent, it
    ''' deletes the link and recurses into the child. It then removes the links from any other
    ''' parents, deletes the activity's data records and finally deletes the activity row, so
    ''' children always go before their parent.
    ''' </summary>
    Private Sub DeleteFollowupWithChildren(ByVal parentId As Integer)
        Dim filters As New DRALENIA.BPDS.DataAccess.Filters
        Dim childFollowupActivity As FollowupActivity
        Dim followupRelationships As FollowupRelationships
        Dim parentFollowupRelationship As FollowupRelationship
        Dim childFollowupRelationship As FollowupRelationship

        Try
            followupRelationships = New FollowupRelationships
            childFollowupActivity = New FollowupActivity

            filters.Add(New DRALENIA.BPDS.DataAccess.Filter("ParentFollowupActivityId", OperatorType.Equal, parentId), DRALENIA.BPDS.DataAccess.ComparerType.And)
            DBHelper.Search(followupRelationshipMapping.GetMappings, followupRelationships, filters)

            For Each parentFollowupRelationship In followupRelationships
                ' Each link is deleted before the recursive call, so the child's later search on
                ' ChildFollowupActivityId no longer finds it and does not try to delete it twice.
                DBHelper.Delete(parentFollowupRelationship)
                childFollowupActivity.FollowUpActivityId = parentFollowupRelationship.ChildFollowupActivityId
                DBHelper.Load(childFollowupActivity)
                DeleteFollowupWithChildren(childFollowupActivity.FollowUpActivityId)

            Next
            ' Both the filters and the collection are cleared before reuse; otherwise the second
            ' search would be ANDed with the parent filter and its results would be appended to
            ' the old list.
            filters.Clear()
            followupRelationships.Clear()
            filters.Add(New DRALENIA.BPDS.DataAccess.Filter("ChildFollowupActivityId", OperatorType.Equal, parentId), DRALENIA.BPDS.DataAccess.ComparerType.And)
            DBHelper.Search(followupRelationshipMapping.GetMappings, followupRelationships, filters)

            For Each childFollowupRelationship In followupRelationships
                DBHelper.Delete(childFollowupRelationship)
            Next

            childFollowupActivity.FollowUpActivityId = parentId
            ' The activity is loaded so that its Type can select which data records
            ' DeleteFollowupActivityDataRecords removes.
            DBHelper.Load(childFollowupActivity)

            DeleteFollowupActivityDataRecords(childFollowupActivity.FollowUpActivityId, childFollowupActivity.Type)

            DBHelper.Delete(childFollowupActivity)


        Catch ex As Exception
            ' A failure deep in the recursion rolls back the whole transaction before the
            ' exception rises through the outer calls.
            If DBHelper.inTransaction Then
                DBHelper.RollbackTrans()
            End If
            Throw ex
        Finally
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Returns all event-to-follow-up links for one event. Setting the local to Nothing in Finally
    ''' does not affect the caller, because the return value is captured before Finally runs.
    ''' </summary>
    Private Function GetEventRelationships(ByVal EventId As Integer) As EventRelationships
        Dim filters As New DRALENIA.BPDS.DataAccess.Filters
        Dim eventRelationships As New EventRelationships
        Try
            filters.Add(New DRALENIA.BPDS.DataAccess.Filter("EventId", OperatorType.Equal, EventId), DRALENIA.BPDS.DataAccess.ComparerType.And)
            DBHelper.Search(EventRelationshipMapping.GetMappings(), eventRelationships, filters)
            Return eventRelationships
        Catch ex As Exception
            Throw ex
        Finally
            eventRelationships = Nothing
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Returns only the direct children links of one follow-up activity, not the whole subtree; the
    ''' Finally reset behaves as in GetEventRelationships.
    ''' </summary>
    Public Function GetFollowupRelationships(ByVal ParentFollowupActivityId As Integer) As FollowupRelationships
        Dim followupRelationships As New FollowupRelationships
        Dim filters As New DRALENIA.BPDS.DataAccess.Filters
        Try
            filters.Add(New DRALENIA.BPDS.DataAccess.Filter("ParentFollowupActivityId", OperatorType.Equal, ParentFollowupActivityId), DRALENIA.BPDS.DataAccess.ComparerType.And)
            DBHelper.Search(followupRelationshipMapping.GetMappings(), followupRelationships, filters)
            Return followupRelationships
        Catch ex As Exception
            Throw ex
        Finally
            followupRelationships = Nothing
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Calls uspVendorGetEventTree with only the filters that were given. A Nothing or empty id
    ''' list, or a date that is absent or not a Date, adds no parameter at all, so the procedure
    ''' receives no value for it.
    ''' </summary>
    Public Function GetEventTree(Optional ByVal pVendorIDs As String = Nothing, _
                                 Optional ByVal pEventIDs As String = Nothing, _
                                 Optional ByVal pFollowupIDs As String = Nothing, _
                                 Optional ByVal pStartDate As Object = Nothing, _
                                 Optional ByVal pEndDate As Object = Nothing) As DataSet
        Dim g_BuildEventTree As DataSet
        Try
            Dim sqlCmd As SqlClient.SqlCommand
            sqlCmd = New System.Data.SqlClient.SqlCommand("dbo.uspVendorGetEventTree")


            If DBHelper.inTransaction Then sqlCmd.Transaction = DBHelper.Transaction
            sqlCmd.CommandType = CommandType.StoredProcedure

            ' Id lists are passed through as a single VarChar string and are not split or checked
            ' here.
            If pVendorIDs IsNot Nothing AndAlso pVendorIDs.Length > 0 Then
                sqlCmd.Parameters.Add("@pVendorIDs", SqlDbType.VarChar).Value = pVendorIDs
            End If
            If pEventIDs IsNot Nothing AndAlso pEventIDs.Length > 0 Then
                sqlCmd.Parameters.Add("@pEventIDs", SqlDbType.VarChar).Value = pEventIDs
            End If
            If pFollowupIDs IsNot Nothing AndAlso pFollowupIDs.Length > 0 Then
                sqlCmd.Parameters.Add("@pFollowupIDs", SqlDbType.VarChar).Value = pFollowupIDs
            End If
            ' Date.MinValue and Date.MaxValue are treated as "no bound". A date passed as a string
            ' fails the TypeOf check and is dropped; for example, a pStartDate of "1/1/2020" as a
            ' String is ignored, while the same value as a Date is sent as VarChar text.
            If TypeOf (pStartDate) Is Date AndAlso pStartDate <> Date.MinValue AndAlso pStartDate <> Date.MaxValue Then
                sqlCmd.Parameters.Add("@pStartDate", SqlDbType.VarChar).Value = pStartDate
            End If
            If TypeOf (pEndDate) Is Date AndAlso pEndDate <> Date.MinValue AndAlso pEndDate <> Date.MaxValue Then
                sqlCmd.Parameters.Add("@pEndDate", SqlDbType.VarChar).Value = pEndDate
            End If


            If DBHelper.inTransaction = True Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    sqlCmd.Transaction = DBHelper.Transaction
                End If
            End If
            ' The query uses the shared connection; the Finally block closes it when no
            ' transaction is active.
            Dim ds As DataSet = DBUtil.ExecuteDataSet(sqlCmd, DBHelper.DatabaseConnection)

            ' The raw result is passed through DBUtil.TransformDataSet with table index 0 and
            ' True, and only the transformed dataset is returned.
            g_BuildEventTree = DBUtil.TransformDataSet(ds, 0, True)

            Return g_BuildEventTree
        Catch ex As Exception
            Throw ex
        Finally
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function


#End Region


End Class
