' Reads and saves vendor monitoring-visit data, follow-up activities, user signature lists, vendor
' communications and peer group assessment options through the shared DBHelper connection and
' transaction. The two follow-up save methods open a transaction, save a new FollowupActivity,
' then link it to a parent event or parent activity before committing. The peer group pair
' round-trips a typed dataset: the read loads stored-procedure results into it, the save writes
' back only added and modified rows and then accepts the changes. Most methods close the
' connection afterwards only when DBHelper reports no open transaction, so a caller's own
' transaction keeps the connection open.
Imports System.ArgumentNullException
Imports WIC.Common
Imports DRALENIA.BPDS.DataAccess
Imports System.Data.SqlClient

Partial Public Class VendorManager
    Inherits BusinessManagerBase

#Region "Monitoring Visits"

    ''' <summary>
    ''' Each optional filter is sent only when it is non-empty, so Nothing and an empty string both
    ''' leave the parameter out. The typed dsMonitoringVisit is created only to read its dataset and
    ''' table names for the procedure, and is disposed right after.
    ''' </summary>
    Public Function GetScheduledMonitoringVisits(Optional ByVal pScheduleIds As String = Nothing, Optional ByVal pVendorIds As String = Nothing) As DataSet
        Dim cmd As SqlCommand = Nothing
        Dim ds As DataSet = Nothing
        Try
            cmd = New SqlCommand("dbo.uspVendorGetScheduledMonitoringVisit")
            cmd.CommandType = CommandType.StoredProcedure
            If Not (pScheduleIds Is Nothing) Then
                If pScheduleIds.Length > 0 Then cmd.Parameters.Add("@pScheduleIds", SqlDbType.VarChar).Value = pScheduleIds
            End If
            If Not (pVendorIds Is Nothing) Then
                If pVendorIds.Length > 0 Then cmd.Parameters.Add("@pVendorIds", SqlDbType.VarChar).Value = pVendorIds
            End If
            ' Always sends 0 for this flag.
            cmd.Parameters.Add("@pUseSingleTableView", SqlDbType.Bit).Value = 0
            Using monitoringVisitDs As New dsMonitoringVisit
                cmd.Parameters.Add("@pDataSetName", SqlDbType.VarChar).Value = monitoringVisitDs.DataSetName
                cmd.Parameters.Add("@pTableNames", SqlDbType.VarChar).Value = monitoringVisitDs.MONITORINGVISITSCHEDULE.TableName
            End Using
            ' Both branches run the same call; the transaction branch first enlists the command in
            ' DBHelper's open transaction.
            If DBHelper.inTransaction Then
                cmd.Transaction = DBHelper.Transaction
                ds = DBUtil.TransformDataSet(DBUtil.ExecuteDataSet(cmd, DBHelper.DatabaseConnection), 0, True)
            Else
                ds = DBUtil.TransformDataSet(DBUtil.ExecuteDataSet(cmd, DBHelper.DatabaseConnection), 0, True)
            End If
        Catch e As Exception
            Throw e
        Finally
            ' The command is disposed whether or not execution failed; the connection is not
            ' closed here.
            If Not cmd Is Nothing Then
                cmd.Dispose()
                cmd = Nothing
            End If
        End Try

        Return ds
    End Function

    ''' <summary>
    ''' Creates a follow-up activity with type code 56 for the vendor, then links it to its parent:
    ''' ParentIsAnEvent chooses an EventRelationship with parentId as the event, otherwise a
    ''' FollowupRelationship with parentId as the parent activity. The link uses the
    ''' FollowUpActivityId read from mvc after the save, and the activity and link are committed or
    ''' rolled back together.
    ''' </summary>
    Public Function SaveMonitoringVisitCompleted(ByVal startDate As Date, ByVal parentId As Integer, ByVal vendorId As String, ByVal ParentIsAnEvent As Boolean) As FollowupActivity
        Dim mvc As New FollowupActivity
        Dim er As New EventRelationship
        Dim frel As New FollowupRelationship
        Try
            DBHelper.BeginTrans()
            With mvc
                .VendorId = vendorId
                .Type = 56
                .StartDate = startDate
            End With
            SaveFollowupActivityWithUserIDFix(mvc)
            If ParentIsAnEvent Then
                er.EventId = parentId
                er.FollowupActivityId = mvc.FollowUpActivityId
                DBHelper.Save(er)
            Else
                frel.ParentFollowupActivityId = parentId
                frel.ChildFollowupActivityId = mvc.FollowUpActivityId
                DBHelper.Save(frel)
            End If
            DBHelper.CommitTrans()
        Catch ex As Exception
            DBHelper.RollbackTrans()
            Throw ex
        Finally
            ' Closes the connection only when no transaction is still reported as open.
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
            End If
        End Try
        Return mvc
    End Function

    ''' <summary>
    ''' Same flow as SaveMonitoringVisitCompleted, but the activity gets type code 57 and isEvent
    ''' chooses the kind of parent link.
    ''' </summary>
    Public Function SaveScanDocumentActivity(ByVal startDate As Date, ByVal parentId As Integer, ByVal vendorId As String, ByVal isEvent As Boolean) As FollowupActivity
        Dim mvc As New FollowupActivity
        Dim er As New EventRelationship
        Dim frel As New FollowupRelationship
        Try
            DBHelper.BeginTrans()
            With mvc
                .VendorId = vendorId
                .Type = 57
                .StartDate = startDate
            End With
            SaveFollowupActivityWithUserIDFix(mvc)
            If isEvent Then
                er.EventId = parentId
                er.FollowupActivityId = mvc.FollowUpActivityId
                DBHelper.Save(er)
            Else
                frel.ParentFollowupActivityId = parentId
                frel.ChildFollowupActivityId = mvc.FollowUpActivityId
                DBHelper.Save(frel)
            End If
            DBHelper.CommitTrans()
        Catch ex As Exception
            DBHelper.RollbackTrans()
            Throw ex
        Finally
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
            End If
        End Try
        Return mvc
    End Function

#End Region

    ''' <summary>
    ''' Searches user signatures with an empty filter and joins their UserId values into one
    ''' comma-separated string, e.g. ids 5, 9 and 12 give "5,9,12". With no signatures found the
    ''' result stays an empty string.
    ''' </summary>
    Public Function GetHasSignatureUserIDs() As String
        Dim UserSignatureFilter As New Filters
        Dim UserSignaturesList As New UserSignatures
        Dim UserList As String = String.Empty
        Dim count As Integer
        Dim objUserSign As UserSignature
        Try
            DBHelper.Search(Mapping.UserSignatureMapping.GetMappings, UserSignaturesList, UserSignatureFilter)
            If UserSignaturesList IsNot Nothing And UserSignaturesList.Count > 0 Then
                For count = 0 To UserSignaturesList.Count - 1
                    objUserSign = UserSignaturesList(count)
                    ' The first id starts the list, so there is no leading comma.
                    If count = 0 Then
                        UserList = objUserSign.UserId
                    Else
                        UserList = UserList & "," & objUserSign.UserId
                    End If
                Next
            End If
        Catch e As Exception
            Throw e
        Finally
            UserSignatureFilter = Nothing
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
            End If
        End Try
        Return UserList
    End Function
    ''' <summary>
    ''' Saves the communication through DBHelper and returns the same object it was given. It opens
    ''' no transaction itself, but calls RollbackTrans before rethrowing any failure.
    ''' </summary>
    Public Function SaveVendorCommunication(ByRef communication As VendorCommunication) As VendorCommunication
        Try
            DBHelper.Save(communication)
        Catch ex As Exception
            DBHelper.RollbackTrans()
            Throw ex
        Finally
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
            End If
        End Try
        Return communication
    End Function
    ''' <summary>
    ''' Runs GetPeerGroupOptions for the peer group and renames each returned table to the typed
    ''' dataset's table at the same index, so Merge fills the typed tables instead of adding new
    ''' ones. For example, the first result table takes the name of PeerGroupOptionsDS.Tables(0).
    ''' The procedure's result order must match the typed table order, and it must not return more
    ''' tables than the typed dataset has.
    ''' </summary>
    Public Function GetPeerGroupAssessmentOptions(ByVal PeerGroup As Integer) As dsPeerGroupOptions
        Dim PeerGroupOptionsDS As dsPeerGroupOptions
        Dim tempDS As DataSet
        Dim tableIndex As Integer

        Try
            PeerGroupOptionsDS = New dsPeerGroupOptions
            tempDS = New DataSet
            tempDS = DBHelper.ExecuteDataSet("exec GetPeerGroupOptions '" & PeerGroup & "'")
            For tableIndex = 0 To tempDS.Tables.Count - 1
                tempDS.Tables(tableIndex).TableName = PeerGroupOptionsDS.Tables(tableIndex).TableName
            Next
            PeerGroupOptionsDS.Merge(tempDS)

            Return PeerGroupOptionsDS

        Catch ex As Exception

            Throw ex

        Finally
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Writes pending PeerGroupVariableValue rows in one transaction with a single reused command.
    ''' Modified rows become updates keyed on PeerGroup and VariableID, Added rows become inserts,
    ''' and rows in any other state are skipped. Timestamps come from the server's GETDATE(), and
    ''' DBHelper.User is recorded as the creating and modifying user.
    ''' </summary>
    Public Function SavePeerGroupAssessmentOptions(ByVal PeerGroupOptionsDS As dsPeerGroupOptions) As dsPeerGroupOptions
        Dim command As SqlClient.SqlCommand = Nothing
        Dim index As Integer

        ' GetChanges returns Nothing when the table has no added, modified or deleted rows, so the
        ' database is not touched.
        If IsNothing(PeerGroupOptionsDS.PeerGroupVariableValue.GetChanges) Then
            Return PeerGroupOptionsDS
        End If
        Try
            DBHelper.BeginTrans()
            command = New SqlClient.SqlCommand("", DBHelper.DatabaseConnection)
            command.Transaction = DBHelper.Transaction
            With PeerGroupOptionsDS.PeerGroupVariableValue
                For index = 0 To .Rows.Count - 1
                    Select Case .Rows(index).RowState
                        Case DataRowState.Modified
                            ' Each row resets the command text and clears the parameters, so no
                            ' values carry over from the previous row.
                            command.CommandText = "update PeerGroupVariableValue set Include = @Include" _
                              & ", Priority = @Priority" _
                              & ", MinimumValue = @MinimumValue" _
                              & ", MaximumValue = @MaximumValue" _
                              & ", SingleValue = @SingleValue" _
                              & ", ModifyUserID = @ModifyUserID" _
                              & ", ModifyDtTm = GETDATE() " _
                              & "where PeerGroup = @PeerGroup" _
                              & " and VariableID = @VariableID" &
                              ";"
                            ' empty complex variables values are saved as NULL's
                            command.Parameters.Clear()
                            command.Parameters.AddWithValue("@Include", ToPeerGroupSqlValue(.Rows(index).Item(.IncludeColumn)))
                            command.Parameters.AddWithValue("@Priority", ToPeerGroupSqlValue(.Rows(index).Item(.PriorityColumn)))
                            command.Parameters.AddWithValue("@MinimumValue", ToPeerGroupSqlValue(.Rows(index).Item(.MinimumValueColumn)))
                            command.Parameters.AddWithValue("@MaximumValue", ToPeerGroupSqlValue(.Rows(index).Item(.MaximumValueColumn)))
                            command.Parameters.AddWithValue("@SingleValue", ToPeerGroupSqlValue(.Rows(index).Item(.SingleValueColumn)))
                            command.Parameters.AddWithValue("@ModifyUserID", ToPeerGroupSqlValue(DBHelper.User))
                            command.Parameters.AddWithValue("@PeerGroup", ToPeerGroupSqlValue(.Rows(index).Item(.PeerGroupColumn)))
                            command.Parameters.AddWithValue("@VariableID", ToPeerGroupSqlValue(.Rows(index).Item(.VariableIDColumn)))

                            command.ExecuteNonQuery()
                        Case DataRowState.Added
                            command.CommandText = "insert into PeerGroupVariableValue (PeerGroup,VariableID,Include,Priority,MinimumValue,MaximumValue,SingleValue,CreateUserID,CreateUserDtTm,ModifyUserID,ModifyDtTm) values(@PeerGroup" _
                              & ", @VariableID" _
                              & ", @Include" _
                              & ", @Priority" _
                              & ", @MinimumValue" _
                              & ", @MaximumValue" _
                              & ", @SingleValue" _
                              & ", @CreateUserID" _
                              & ", GETDATE(), @ModifyUserID, GETDATE());"
                            ' empty complex variables values are saved as NULL's
                            command.Parameters.Clear()
                            command.Parameters.AddWithValue("@PeerGroup", ToPeerGroupSqlValue(.Rows(index).Item(.PeerGroupColumn)))
                            command.Parameters.AddWithValue("@VariableID", ToPeerGroupSqlValue(.Rows(index).Item(.VariableIDColumn)))
                            command.Parameters.AddWithValue("@Include", ToPeerGroupSqlValue(.Rows(index).Item(.IncludeColumn)))
                            command.Parameters.AddWithValue("@Priority", ToPeerGroupSqlValue(.Rows(index).Item(.PriorityColumn)))
                            command.Parameters.AddWithValue("@MinimumValue", ToPeerGroupSqlValue(.Rows(index).Item(.MinimumValueColumn)))
                            command.Parameters.AddWithValue("@MaximumValue", ToPeerGroupSqlValue(.Rows(index).Item(.MaximumValueColumn)))
                            command.Parameters.AddWithValue("@SingleValue", ToPeerGroupSqlValue(.Rows(index).Item(.SingleValueColumn)))
                            command.Parameters.AddWithValue("@CreateUserID", ToPeerGroupSqlValue(DBHelper.User))
                            command.Parameters.AddWithValue("@ModifyUserID", ToPeerGroupSqlValue(DBHelper.User))

                            command.ExecuteNonQuery()
                    End Select
                Next
            End With

            DBHelper.CommitTrans()
        Catch ex As Exception
            DBHelper.RollbackTrans()
            Throw ex
        Finally
            ' Unlike the other methods, this closes the connection whenever it is open, whether or
            ' not a transaction is still reported, and it also disposes the command.
            If DBHelper.DatabaseConnection IsNot Nothing _
              AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
            If command IsNot Nothing Then
                command.Dispose()
            End If
        End Try

        ' Reached only after a successful commit; the saved rows become Unchanged, so calling
        ' again without further edits returns early at the GetChanges check. After a failure the
        ' row states are kept for a retry.
        PeerGroupOptionsDS.AcceptChanges()
        Return PeerGroupOptionsDS
    End Function

    ''' <summary>
    ''' Maps Nothing, DBNull and any value whose string form is empty to DBNull.Value, so empty
    ''' entries are stored as NULL. Every other value is sent as its string form: 5 becomes "5" and
    ''' True becomes "True", leaving SQL Server to convert it to the column's type.
    ''' </summary>
    Private Shared Function ToPeerGroupSqlValue(ByVal value As Object) As Object
        If value Is Nothing OrElse IsDBNull(value) Then Return DBNull.Value
        Dim text As String = CStr(value)
        If text.Length = 0 Then Return DBNull.Value
        Return text
    End Function

    ''' <summary>
    ''' Wraps the single vendor in a Vendors_App collection and delegates to the overload that takes
    ''' the collection.
    ''' </summary>
    Public Function GetPeerGroupMatchingPercentage(ByVal Vendor As Vendor_App) As DataSet
        Dim vendors As New Vendors_App
        vendors.Add(Vendor)
        Return GetPeerGroupMatchingPercentage(vendors)
    End Function
End Class
