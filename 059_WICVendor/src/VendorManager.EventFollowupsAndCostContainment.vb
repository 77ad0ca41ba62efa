' Reads and writes vendor event-followup tab settings, the list of certification steps, completed
' custom activities and cost-containment decisions, through DBHelper's shared connection and
' transaction. Most methods close the connection in a Finally block, and only when no transaction
' is still open, so a caller that began an outer transaction keeps its connection.
' SaveCustomActivity and SaveCostContainmentDecision share one order: begin a transaction, store a
' FollowupActivity through SaveFollowupActivity, link it to its parent with SaveRelationship,
' insert a detail row keyed by the new activity ID, then commit. SaveVendorCertificationSteps
' applies a typed dataset's added, modified and deleted rows in one transaction and returns a
' fresh read from GetVendorCertificationSteps.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Security
Imports System.Data.Odbc
Imports System.Data.SqlClient
Imports System.Diagnostics
Imports WIC.Common
Imports System.Data
Imports WIC.Vendor.Interface
Imports WIC.Reporting.Interface
Imports WIC.StoreCheck.Interface
Imports WIC.CommandCenter.Interface
Imports System.Math
Imports WIC.PrineTix
Imports WIC.PrineTix.Account.Options
Imports DRALENIA.BPDS.BusinessObject
Imports WIC.FileCommon

Partial Public Class VendorManager
    Inherits WIC.Common.BusinessManagerBase

#Region "Event Followups"

    ''' <summary>
    ''' Sends the single excluded tab ID as its string form (7 becomes "7") to a varchar parameter,
    ''' then returns the first result table after passing it through DBUtil.TransformDataSet.
    ''' </summary>
    Public Function GetAllEventsFollowups(ByVal pExcludeTabID As Integer) As DataSet
        Try

            Dim dsTabs As DataSet

            Dim sqlcmd As New SqlCommand("uspVendorGetAllEventsFollowups")
            sqlcmd.CommandType = CommandType.StoredProcedure
            sqlcmd.Parameters.Add("@pExcludeTabIDs", SqlDbType.VarChar).Value = CStr(pExcludeTabID)

            dsTabs = WIC.Common.DBUtil.ExecuteDataSet(sqlcmd, DBHelper.DatabaseConnection)
            Return WIC.Common.DBUtil.TransformDataSet(dsTabs, 0, True)
        Catch ex As Exception
            Throw ex
        Finally
            ' The connection is closed only when no transaction is pending. Closing it inside a
            ' caller's transaction would leave that transaction with nothing to commit on.
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Same pattern as GetAllEventsFollowups, but the one tab ID selects sub-tab rows instead of
    ''' excluding a tab.
    ''' </summary>
    Public Function GetSubTabEventsFollowups(ByVal TabID As Integer) As DataSet
        Try
            Dim dsTabs As DataSet

            Dim sqlcmd As New SqlCommand("uspVendorGetSubTabEventsFollowups")
            sqlcmd.CommandType = CommandType.StoredProcedure
            sqlcmd.Parameters.Add("@pTabIDs", SqlDbType.VarChar).Value = CStr(TabID)

            dsTabs = WIC.Common.DBUtil.ExecuteDataSet(sqlcmd, DBHelper.DatabaseConnection)
            Return WIC.Common.DBUtil.TransformDataSet(dsTabs, 0, True)
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' The inner Try rolls back the transaction this method began. The outer Finally then closes
    ''' the connection, and it runs on success as well as on failure.
    ''' </summary>
    Public Sub SaveSubtabEventsFollowups(ByVal TabID As Integer, ByVal ExternalID As String, ByVal Description As String)

        Try
            Try
                DBHelper.BeginTrans()
                ' Single quotes in ExternalID, Description and the user name are doubled so they
                ' stay inside their SQL literals; for example it's becomes it''s. CREATEDTTM takes
                ' the server's clock, not the client's.
                DBHelper.ExecuteNonQuery("INSERT INTO VENDORSUBTABEVENTSFOLLOWUPS (TABID,EXTERNALID,DESCRIPTION,CREATEUSERID,CREATEDTTM) VALUES ( " & TabID & ",'" & Replace(ExternalID, "'", "''") & "','" & Replace(Description, "'", "''") & "','" & Replace(DBHelper.User, "'", "''") & "',GETDATE())")
                DBHelper.CommitTrans()
            Catch ex As Exception
                DBHelper.RollbackTrans()
                Throw ex
            End Try
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Removes every row for TabID inside its own transaction. A tab with no rows deletes nothing
    ''' and is not an error.
    ''' </summary>
    Public Sub DeleteSubtabEventsFollowups(ByVal TabID As Integer)
        Try
            DBHelper.BeginTrans()
            DBHelper.ExecuteNonQuery("DELETE FROM VENDORSUBTABEVENTSFOLLOWUPS WHERE TABID = " & TabID)
            DBHelper.CommitTrans()
        Catch ex As Exception
            DBHelper.RollbackTrans()
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Calls the stored procedure with NULL first and the activity ID second. It starts no
    ''' transaction, so it runs inside whatever transaction the caller has open and leaves the
    ''' connection open while one is.
    ''' </summary>
    Private Sub DeleteCustomActivity(ByVal ActivityID As Integer)
        Try
            DBHelper.ExecuteNonQuery("exec DeleteCompletedCertificationStep NULL, " & ActivityID & ";")
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

#End Region


#Region "Custom Events Activity Followups"

    ''' <summary>
    ''' Fills the typed dataset by renaming each returned table to the typed table at the same
    ''' position, so Merge puts the rows into the typed tables instead of adding new ones. The
    ''' procedure must return no more tables than dsVendorCertificationSteps defines, or the index
    ''' lookup fails.
    ''' </summary>
    Public Function GetVendorCertificationSteps() As dsVendorCertificationSteps
        Try
            Dim ds As dsVendorCertificationSteps, dv As DataSet, idx As Integer
            ds = New dsVendorCertificationSteps
            dv = New DataSet
            dv = DBHelper.ExecuteDataSet("uspGetVendorCertificationSteps")

            For idx = 0 To dv.Tables.Count - 1
                dv.Tables(idx).TableName = ds.Tables(idx).TableName
            Next
            ds.Merge(dv)

            Return ds
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Applies pending changes in the order inserts, updates, deletes, all through one command that
    ''' is enlisted in one transaction. On success it returns a reloaded dataset, not the one passed
    ''' in.
    ''' </summary>
    Public Function SaveVendorCertificationSteps(ByVal ds As dsVendorCertificationSteps) As dsVendorCertificationSteps

        Dim hasTransStarted As Boolean = False

        Try
            Dim cmd As New SqlCommand("", DBHelper.DatabaseConnection)
            Dim idx As Integer
            Dim dt As dsVendorCertificationSteps.CertificationStepsDataTable

            ' Deleted rows stay in Rows until AcceptChanges, so a table holding only deletions
            ' still passes this check. A table with no rows at all writes nothing.
            If ds.CertificationSteps.Rows.Count > 0 Then

                DBHelper.BeginTrans()
                ' The command shares DBHelper's connection. It must carry the pending transaction,
                ' because SqlClient refuses to run a command on a connection with an open local
                ' transaction unless the command is enlisted in it.
                cmd.Transaction = DBHelper.Transaction
                hasTransStarted = True

                ' INSERTS
                dt = ds.CertificationSteps.GetChanges(DataRowState.Added)
                ' GetChanges returns Nothing when no row is in the requested state, so each phase
                ' is skipped when it has no work.
                If Not IsNothing(dt) Then
                    For idx = 0 To dt.Count - 1
                        cmd.Parameters.Clear()
                        ' A numeric FollowupEventID marks the step as a follow-up. For example,
                        ' FollowupEventID 12 stores EventTypeID 12 with IsFollowup 'Y'. A DBNull
                        ' there fails IsNumeric, so EventID is stored instead, with 'N'.
                        If IsNumeric(dt.Rows(idx).Item("FollowupEventID")) Then
                            cmd.CommandText = "INSERT INTO VendorCertificationSteps" & vbCrLf &
                            "       (Active, EventTypeID, IsFollowup, Priority, Description, CreateUserID, CreateDtTm) " & vbCrLf &
                            "VALUES (@Active," & vbCrLf &
                            "        @EventTypeID," & vbCrLf &
                            "        'Y'," & vbCrLf &
                            "        @Priority," & vbCrLf &
                            "        @Description," & vbCrLf &
                            "        @UserID, " & vbCrLf &
                            "        GETDATE());"
                            cmd.Parameters.AddWithValue("@EventTypeID", dt.Rows(idx).Item("FollowupEventID"))
                        Else
                            cmd.CommandText = "INSERT INTO VendorCertificationSteps " & vbCrLf &
                            "       (Active, EventTypeID, IsFollowup, Priority, Description, CreateUserID, CreateDtTm) " & vbCrLf &
                            "VALUES (@Active," & vbCrLf &
                            "        @EventTypeID," & vbCrLf &
                            "        'N'," & vbCrLf &
                            "        @Priority," & vbCrLf &
                            "        @Description," & vbCrLf &
                            "        @UserID, " & vbCrLf &
                            "        GETDATE());"
                            cmd.Parameters.AddWithValue("@EventTypeID", dt.Rows(idx).Item("EventID"))
                        End If
                        ' Active goes through ToString before CBool, so a stored True becomes
                        ' "True" and then 'Y'. Any other value that CBool accepts as false gives
                        ' 'N'.
                        cmd.Parameters.AddWithValue("@Active", IIf(CBool(dt.Rows(idx).Item("Active").ToString), "Y", "N"))
                        cmd.Parameters.AddWithValue("@Priority", dt.Rows(idx).Item("Priority"))
                        cmd.Parameters.AddWithValue("@Description", dt.Rows(idx).Item("Name").ToString)
                        ' CreateUserID is taken from DBHelper.User for every inserted row.
                        cmd.Parameters.AddWithValue("@UserID", DBHelper.User)

                        cmd.ExecuteNonQuery()

                    Next idx
                End If

                ' UPDATES
                dt = ds.CertificationSteps.GetChanges(DataRowState.Modified)
                If Not IsNothing(dt) Then
                    For idx = 0 To dt.Count - 1
                        cmd.Parameters.Clear()
                        ' Updates use the same follow-up test as inserts, so a step can change
                        ' between follow-up and event on each save.
                        If IsNumeric(dt.Rows(idx).Item("FollowupEventID")) Then
                            cmd.CommandText = "UPDATE VendorCertificationSteps" & vbCrLf &
                            "SET    Active     = @Active," & vbCrLf &
                            "       EventTypeID    = @EventTypeID," & vbCrLf &
                            "       IsFollowup = 'Y'," & vbCrLf &
                            "       Priority   = @Priority," & vbCrLf &
                            "       Description       = @Description," & vbCrLf &
                            "       ModifyUserID   = @UserID," & vbCrLf &
                            "       ModifyDtTm   = GETDATE()" & vbCrLf &
                            "WHERE  StepID = @StepID;"
                            cmd.Parameters.AddWithValue("@EventTypeID", dt.Rows(idx).Item("FollowupEventID"))
                        Else
                            cmd.CommandText = "UPDATE VendorCertificationSteps" & vbCrLf &
                            "SET    Active     = @Active," & vbCrLf &
                            "       EventTypeID    = @EventTypeID," & vbCrLf &
                            "       IsFollowup = 'N'," & vbCrLf &
                            "       Priority   = @Priority," & vbCrLf &
                            "       Description       = @Description, " & vbCrLf &
                            "       ModifyUserID   = @UserID," & vbCrLf &
                            "       ModifyDtTm   = GETDATE()" & vbCrLf &
                            "WHERE  StepID = @StepID;"
                            cmd.Parameters.AddWithValue("@EventTypeID", dt.Rows(idx).Item("EventID"))
                        End If
                        cmd.Parameters.AddWithValue("@Active", IIf(CBool(dt.Rows(idx).Item("Active")), "Y", "N"))
                        cmd.Parameters.AddWithValue("@Priority", dt.Rows(idx).Item("Priority"))
                        cmd.Parameters.AddWithValue("@Description", dt.Rows(idx).Item("Name").ToString)
                        cmd.Parameters.AddWithValue("@UserID", DBHelper.User)
                        ' StepID selects the row to update. Because it comes from the current row
                        ' values, a changed StepID would target a different row.
                        cmd.Parameters.AddWithValue("@StepID", dt.Rows(idx).Item("StepID"))
                        cmd.ExecuteNonQuery()
                    Next idx
                End If

                ' DELETES
                dt = ds.CertificationSteps.GetChanges(DataRowState.Deleted)
                ' A deleted DataRow cannot be read at its current version, which is why StepID is
                ' read from DataRowVersion.Original below.
                If Not IsNothing(dt) Then
                    For idx = 0 To dt.Count - 1
                        cmd.Parameters.Clear()
                        cmd.CommandText = "DELETE " & vbCrLf &
                            "FROM   VendorCertificationSteps " & vbCrLf &
                            "WHERE  StepID = @StepID;"
                        cmd.Parameters.AddWithValue("@StepID", dt.Rows(idx).Item("StepID", DataRowVersion.Original))
                        cmd.ExecuteNonQuery()
                    Next idx
                End If
            End If

            ' One commit covers every insert, update and delete. Any failure before this point
            ' rolls all of them back.
            DBHelper.CommitTrans()

            ' Reloading from the database returns the rows as stored, including values the inserts
            ' left to the server.
            Return GetVendorCertificationSteps()

        Catch ex As Exception
            ' The rollback runs only when this method began the transaction, so a failure before
            ' BeginTrans does not try to roll back.
            If hasTransStarted Then DBHelper.RollbackTrans()
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Returns the completed certification steps for a vendor within a date range, using the stored
    ''' procedure's result sets as they come back.
    ''' </summary>
    Public Function GetCompletedVendorCertificationSteps(ByVal VendorID As String, ByVal StartDate As Date, ByVal EndDate As Date) As DataSet
        Try
            Dim ds As New DataSet

            ' An unset Date holds its minimum value and is replaced with 1 January 1900. The
            ' string 1/1/1900 gives the same date whether the current culture reads month or day
            ' first.
            If StartDate = Nothing Then StartDate = "1/1/1900"

            ' An unset EndDate is sent as NULL. Both dates are written as yyyy-MM-ddTHH:mm:ss,
            ' which the server reads the same under any date setting.
            ds = DBHelper.ExecuteDataSet("exec GetVendorCertificationSteps '" & Replace(VendorID, "'", "''") & "', '" & StartDate.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "', " & If(CDate(EndDate.ToString) = Nothing, "NULL", "'" & EndDate.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "'") & ";")

            Return ds
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function


    ''' <summary>
    ''' Joins each custom activity to its step to get the step description. FollowupID is echoed
    ''' back as a quoted string column on every row.
    ''' </summary>
    Public Function GetCustomActivity(ByVal FollowupID As Integer) As DataSet
        Try
            Dim ds As New DataSet
            ds = DBHelper.ExecuteDataSet("SELECT DateCompleted, v.Description, '" & FollowupID & "' as FollowupID FROM CustomFollowupActivities c inner join VendorCertificationSteps v on c.StepID = v.StepID WHERE FOLLOWUPACTIVITYID = " & FollowupID)
            Return ds

        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Records a completed certification step as a follow-up activity under ParentID, using the
    ''' shared order of activity, then relationship, then detail row, all in one transaction.
    ''' </summary>
    Public Function SaveCustomActivity(ByVal StartDate As DateTime, ByVal ParentID As Integer, ByVal IsParentEvent As Boolean, ByVal VendorID As String, ByVal ActivityDate As Date, ByVal StepID As Integer) As FollowupActivity
        Dim fa As New FollowupActivity
        Try
            Try
                DBHelper.BeginTrans()
                With fa
                    .VendorId = VendorID
                    .StartDate = StartDate
                    .Type = FollowupActivitiesTypeEnum.CertificationStep
                    ' Tag holds the step and date as text, for example StepID=5|Date= followed by
                    ' ActivityDate's short date in the current culture.
                    .Tag = "StepID=" & StepID & "|Date=" & ActivityDate.ToShortDateString
                End With

                ' fa is replaced by the returned object because the next two steps need its
                ' FollowUpActivityId. Both steps must run after this call.
                fa = SaveFollowupActivity(fa)

                ' IsParentEvent tells SaveRelationship what kind of record ParentID identifies.
                SaveRelationship(ParentID, fa.FollowUpActivityId, IsParentEvent)

                ' DateCompleted is written as ActivityDate in yyyy-MM-ddT00:00:00, so any time portion is
                ' dropped.
                DBHelper.ExecuteNonQuery("INSERT INTO CustomFollowupActivities (FOLLOWUPACTIVITYID,StepID,DateCompleted,CREATEUSERID,CREATEDTTM) VALUES (" & fa.FollowUpActivityId & "," & StepID & ",'" & ActivityDate.ToString("yyyy-MM-dd'T00:00:00'", System.Globalization.CultureInfo.InvariantCulture) & "','" & Replace(DBHelper.User, "'", "''") & "',GETDATE())")
                DBHelper.CommitTrans()
                Return fa
            Catch ex As Exception
                DBHelper.RollbackTrans()
                Throw ex
            End Try
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Returns the vendor's food items for one peer group, taken only from the vendor's latest
    ''' price list date. If the vendor has no price list, MAX gives NULL, the comparison matches
    ''' nothing and the result is empty. This method has no Finally, so it does not close the
    ''' connection itself.
    ''' </summary>
    Public Function GetCostContainmentFoodItems(ByVal VendorID As String, ByVal PeerGroupID As Integer) As DataSet
        Dim ds As DataSet
        ds = DBHelper.ExecuteDataSet("select * from v_CostContainmentFoodItems where VENDORID = '" & Replace(VendorID, "'", "''") & "' and PRICELISTDATE = (select MAX(pricelistdate) from VENDORPRICELIST where VENDORID = '" & Replace(VendorID, "'", "''") & "') and PEERGROUP = " & PeerGroupID & " order by DISTRIBUTIONITEMID")
        Return ds
    End Function

    ''' <summary>
    ''' Stores an approve or deny decision as a follow-up activity whose Description is APPROVED or
    ''' DENIED. The counts go into CostContainment; for example, 20 prices with 3 over average store
    ''' NumberOfPrices 20 and NumberOverAverage 3.
    ''' </summary>
    Public Function SaveCostContainmentDecision(ByVal StartDate As DateTime, ByVal ParentID As Integer, ByVal IsParentEvent As Boolean, ByVal VendorID As String, ByVal Approved As Boolean, ByVal PriceCount As Integer, ByVal OverAverage As Integer) As FollowupActivity
        Dim fa As New FollowupActivity
        Try
            Try
                DBHelper.BeginTrans()
                With fa
                    .VendorId = VendorID
                    .StartDate = StartDate
                    If Approved = True Then
                        .Description = "APPROVED"
                    Else
                        .Description = "DENIED"
                    End If
                    .Type = FollowupActivitiesTypeEnum.CostContainment
                End With

                fa = SaveFollowupActivity(fa)

                SaveRelationship(ParentID, fa.FollowUpActivityId, IsParentEvent)

                ' The detail row must come after SaveFollowupActivity, since FOLLOWUPACTIVITYID is
                ' the new activity's ID.
                DBHelper.ExecuteNonQuery("INSERT INTO CostContainment (FOLLOWUPACTIVITYID,NumberOfPrices,NumberOverAverage,CREATEUSERID,CREATEDTTM) VALUES (" & fa.FollowUpActivityId & "," & PriceCount & "," & OverAverage & ",'" & Replace(DBHelper.User, "'", "''") & "',GETDATE())")
                DBHelper.CommitTrans()
                Return fa
            Catch ex As Exception
                DBHelper.RollbackTrans()
                Throw ex
            End Try
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Deletes the cost-containment detail for one follow-up activity. It starts no transaction, so
    ''' it takes part in any transaction the caller has open.
    ''' </summary>
    Private Sub DeleteCostContainment(ByVal id As Integer)
        Try
            DBHelper.ExecuteNonQuery("delete CostContainment where FOLLOWUPACTIVITYID = " & id & ";")
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Returns the stored counts for one follow-up activity. An ID with no CostContainment row
    ''' gives an empty table.
    ''' </summary>
    Public Function GetCostContainmentSummary(ByVal FollowupID As Integer) As DataSet
        Try
            Dim ds As New DataSet
            ds = DBHelper.ExecuteDataSet("SELECT NumberOfPrices, NumberOverAverage FROM CostContainment WHERE FOLLOWUPACTIVITYID = " & FollowupID)
            Return ds

        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function


#Region "Copy Objects Code"


    ''' <summary>
    ''' Clears OriginalValue on every field of the business object. The object is changed in place,
    ''' and its current values are left as they were.
    ''' </summary>
    Private Sub CopyObjectAsNew(ByRef bo As DRALENIA.BPDS.BusinessObject)
        For i As Integer = 0 To bo.FieldValues.Count - 1
            bo.FieldValues(i).OriginalValue = Nothing
        Next
    End Sub
#End Region

#End Region
End Class
