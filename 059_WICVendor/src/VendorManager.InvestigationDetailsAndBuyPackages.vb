' Saves vendor investigation detail and referral rows, compliance buy packages and SNAP vendor
' event records by building SQL text and running it through DBHelper. The investigation savers
' take a typed dataset and two StringBuilders from the caller. They handle added rows, then
' modified rows, then deleted rows, and write each new identity back onto its added row. The
' buy-package methods loop over the packages in table 0 inside one transaction, and they replace a
' package's details by deleting them and inserting them again. Each Finally block closes the
' connection only when no transaction is open, so a caller that holds a transaction keeps its
' connection.
Imports WIC.Common
Imports System.Text
Partial Public Class VendorManager
    Inherits BusinessManagerBase

#Region " Private Methods "

#Region " SaveDetails "

    ''' <summary>
    ''' Writes the pending changes of VendorInvestigationDetails to the database without starting a
    ''' transaction of its own. The two builders are scratch space, cleared before each statement
    ''' and emptied again before returning.
    ''' </summary>
    Private Sub SaveVendorInvestigationDetails(ByRef ds As dsVendorInvestigationRecords, ByRef SQLBase As StringBuilder, ByRef SQLValues As StringBuilder)
        Dim value As String = ""
        ' GetChanges is used only to test whether any added rows exist. The loop reads the live
        ' table through Select with DataViewRowState.Added, so the identity assigned below lands
        ' on the dataset's own rows and not on a detached copy.
        Dim dtAdded As dsVendorInvestigationRecords.VendorInvestigationDetailsDataTable = ds.VendorInvestigationDetails.GetChanges(DataRowState.Added)
        If Not IsNothing(dtAdded) Then
            For Each drAdded As dsVendorInvestigationRecords.VendorInvestigationDetailsRow In ds.VendorInvestigationDetails.Select("", "", DataViewRowState.Added)
                ' One INSERT is sent per added row, so both builders start empty for each row.
                SQLBase.Length = 0
                SQLValues.Length = 0
                SQLBase.Append("INSERT INTO VendorInvestigationDetails (")
                SQLValues.Append("VALUES (")
                For Each col As DataColumn In ds.VendorInvestigationDetails.Columns
                    ' The key column is left out because the database generates it.
                    If col.ColumnName <> dtAdded.VendorInvestigationDetailsIDColumn.ColumnName Then
                        ' DBNull and an empty string both become SQL NULL, so a field cleared by
                        ' the user is stored as NULL.
                        If IsDBNull(drAdded.Item(col)) OrElse String.IsNullOrEmpty(drAdded.Item(col)) Then
                            SQLBase.Append(col.ColumnName & ",")
                            SQLValues.Append("NULL,")
                        Else
                            ' Doubling single quotes lets the value sit inside a quoted literal;
                            ' for example, O'Neil is sent as 'O''Neil'.
                            value = CStr(drAdded.Item(col)).Replace("'", "''")
                            Select Case col.ColumnName
                                ' The two ID columns go through SqlNumber unquoted. Every other
                                ' column is sent as a quoted string and converted by the server.
                                Case dtAdded.VendorInvestigationIDColumn.ColumnName, dtAdded.HighRiskCriteriaIDColumn.ColumnName
                                    SQLBase.Append(col.ColumnName & ",")
                                    SQLValues.Append(SqlNumber(drAdded.Item(col)) & ",")
                                Case Else
                                    SQLBase.Append(col.ColumnName & ",")
                                    SQLValues.Append("'" & value & "',")
                            End Select
                        End If
                    End If
                Next
                ' Each column from the loop left a trailing comma, so the audit columns finish the
                ' list. The current user is recorded as both creator and modifier.
                SQLBase.Append("CreateUserID,CreateDtTm,ModifyUserID,ModifyDtTm) ")
                SQLValues.Append("'" & DBHelper.User & "',GETDATE(),'" & DBHelper.User & "',GETDATE()); select SCOPE_IDENTITY();")
                ' The batch ends with SCOPE_IDENTITY, and its scalar result is converted to
                ' Decimal and stored as the row's new key.
                drAdded.VendorInvestigationDetailsID = CDec(DBHelper.ExecuteScalar(SQLBase.ToString & SQLValues.ToString))
            Next
        End If

        ' Modified rows are read from the GetChanges copy, because nothing is written back to
        ' them. Each row gets its own UPDATE, keyed by its ID.
        Dim dtModified As dsVendorInvestigationRecords.VendorInvestigationDetailsDataTable = ds.VendorInvestigationDetails.GetChanges(DataRowState.Modified)
        If Not IsNothing(dtModified) Then
            For Each drModified As dsVendorInvestigationRecords.VendorInvestigationDetailsRow In dtModified
                SQLBase.Length = 0
                SQLBase.Append("UPDATE VendorInvestigationDetails SET ")
                For Each col As DataColumn In dtModified.Columns
                    ' The key stays out of the SET list; it is used only in the WHERE clause.
                    If col.ColumnName <> dtModified.VendorInvestigationDetailsIDColumn.ColumnName Then
                        If IsDBNull(drModified.Item(col)) OrElse String.IsNullOrEmpty(drModified.Item(col)) Then
                            SQLBase.Append(col.ColumnName & " = NULL,")
                        Else
                            value = CStr(drModified.Item(col)).Replace("'", "''")
                            Select Case col.ColumnName
                                Case dtModified.VendorInvestigationIDColumn.ColumnName, dtModified.HighRiskCriteriaIDColumn.ColumnName
                                    SQLBase.Append(col.ColumnName & " = " & SqlNumber(drModified.Item(col)) & ",")
                                Case Else
                                    SQLBase.Append(col.ColumnName & " = '" & value & "',")
                            End Select
                        End If
                    End If
                Next
                ' The audit assignments absorb the trailing comma left by the loop. Create columns
                ' are never touched by an update.
                SQLBase.Append("ModifyUserID = '" & DBHelper.User & "',ModifyDtTm = GETDATE() where VendorInvestigationDetailsID = " & drModified.VendorInvestigationDetailsID & ";")
                DBHelper.ExecuteNonQuery(SQLBase.ToString)
            Next
        End If

        ' All deleted rows are removed with a single DELETE ... IN statement.
        Dim dtDeleted As dsVendorInvestigationRecords.VendorInvestigationDetailsDataTable = ds.VendorInvestigationDetails.GetChanges(DataRowState.Deleted)
        If Not IsNothing(dtDeleted) AndAlso dtDeleted.Rows.Count > 0 Then
            SQLBase.Length = 0
            SQLValues.Length = 0
            ' The {SQLValues} token is replaced with the ID list once the list has been built.
            SQLBase.Append("DELETE VendorInvestigationDetails WHERE VendorInvestigationDetailsID in({SQLValues});")
            For Each drDeleted As dsVendorInvestigationRecords.VendorInvestigationDetailsRow In dtDeleted
                ' A deleted row exposes only its Original version, so the key is read from that
                ' version. Non-numeric keys are skipped.
                If IsNumeric(drDeleted(dtDeleted.VendorInvestigationDetailsIDColumn, DataRowVersion.Original)) Then SQLValues.Append(drDeleted(dtDeleted.VendorInvestigationDetailsIDColumn, DataRowVersion.Original) & ",")
            Next
            ' Trims the last comma; for example, "4,9," becomes "4,9", and the statement ends up
            ' as in(4,9).
            If SQLValues.Length > 0 Then _
                SQLValues = SQLValues.Remove(SQLValues.Length - 1, 1)
            DBHelper.ExecuteNonQuery(SQLBase.Replace("{SQLValues}", SQLValues.ToString).ToString)
        End If
        ' Leaves the caller's builders empty for the next save method that uses them.
        SQLBase.Length = 0
        SQLValues.Length = 0
    End Sub

    ''' <summary>
    ''' Applies the same insert, update and delete sequence to VendorInvestigationReferrals. Here
    ''' VendorInvestigationID is the only column sent unquoted as a number.
    ''' </summary>
    Private Sub SaveVendorInvestigationReferrals(ByRef ds As dsVendorInvestigationRecords, ByRef SQLBase As StringBuilder, ByRef SQLValues As StringBuilder)
        Dim value As String = ""
        Dim dtAdded As dsVendorInvestigationRecords.VendorInvestigationReferralsDataTable = ds.VendorInvestigationReferrals.GetChanges(DataRowState.Added)
        If Not IsNothing(dtAdded) Then
            ' As with the details, added rows come from the live table so the new referral ID is
            ' stored on the dataset row.
            For Each drAdded As dsVendorInvestigationRecords.VendorInvestigationReferralsRow In ds.VendorInvestigationReferrals.Select("", "", DataViewRowState.Added)
                SQLBase.Length = 0
                SQLValues.Length = 0
                SQLBase.Append("INSERT INTO VendorInvestigationReferrals (")
                SQLValues.Append("VALUES (")
                For Each col As DataColumn In ds.VendorInvestigationReferrals.Columns
                    If col.ColumnName <> dtAdded.VendorInvestigationReferralIDColumn.ColumnName Then
                        If IsDBNull(drAdded.Item(col)) OrElse String.IsNullOrEmpty(drAdded.Item(col)) Then
                            SQLBase.Append(col.ColumnName & ",")
                            SQLValues.Append("NULL,")
                        Else
                            value = CStr(drAdded.Item(col)).Replace("'", "''")
                            Select Case col.ColumnName
                                Case dtAdded.VendorInvestigationIDColumn.ColumnName
                                    SQLBase.Append(col.ColumnName & ",")
                                    SQLValues.Append(SqlNumber(drAdded.Item(col)) & ",")
                                Case Else
                                    SQLBase.Append(col.ColumnName & ",")
                                    SQLValues.Append("'" & value & "',")
                            End Select
                        End If
                    End If
                Next
                SQLBase.Append("CreateUserID,CreateDtTm,ModifyUserID,ModifyDtTm) ")
                SQLValues.Append("'" & DBHelper.User & "',GETDATE(),'" & DBHelper.User & "',GETDATE()); select SCOPE_IDENTITY();")
                ' The identity returned by SCOPE_IDENTITY becomes the row's
                ' VendorInvestigationReferralID.
                drAdded.VendorInvestigationReferralID = CDec(DBHelper.ExecuteScalar(SQLBase.ToString & SQLValues.ToString))
            Next
        End If

        Dim dtModified As dsVendorInvestigationRecords.VendorInvestigationReferralsDataTable = ds.VendorInvestigationReferrals.GetChanges(DataRowState.Modified)
        If Not IsNothing(dtModified) Then
            For Each drModified As dsVendorInvestigationRecords.VendorInvestigationReferralsRow In dtModified
                SQLBase.Length = 0
                SQLBase.Append("UPDATE VendorInvestigationReferrals SET ")
                For Each col As DataColumn In dtModified.Columns
                    If col.ColumnName <> dtModified.VendorInvestigationReferralIDColumn.ColumnName Then
                        If IsDBNull(drModified.Item(col)) OrElse String.IsNullOrEmpty(drModified.Item(col)) Then
                            SQLBase.Append(col.ColumnName & " = NULL,")
                        Else
                            value = CStr(drModified.Item(col)).Replace("'", "''")
                            Select Case col.ColumnName
                                Case dtModified.VendorInvestigationIDColumn.ColumnName
                                    SQLBase.Append(col.ColumnName & " = " & SqlNumber(drModified.Item(col)) & ",")
                                Case Else
                                    SQLBase.Append(col.ColumnName & " = '" & value & "',")
                            End Select
                        End If
                    End If
                Next
                ' Each update is keyed by the row's VendorInvestigationReferralID and refreshes
                ' only the modify audit columns.
                SQLBase.Append("ModifyUserID = '" & DBHelper.User & "',ModifyDtTm = GETDATE() where VendorInvestigationReferralID = " & drModified.VendorInvestigationReferralID & ";")
                DBHelper.ExecuteNonQuery(SQLBase.ToString)
            Next
        End If

        Dim dtDeleted As dsVendorInvestigationRecords.VendorInvestigationReferralsDataTable = ds.VendorInvestigationReferrals.GetChanges(DataRowState.Deleted)
        If Not IsNothing(dtDeleted) AndAlso dtDeleted.Rows.Count > 0 Then
            SQLBase.Length = 0
            SQLValues.Length = 0
            ' Keys come from the Original version of the deleted rows, exactly as in the details
            ' delete.
            SQLBase.Append("DELETE VendorInvestigationReferrals WHERE VendorInvestigationReferralID in({SQLValues});")
            For Each drDeleted As dsVendorInvestigationRecords.VendorInvestigationReferralsRow In dtDeleted
                If IsNumeric(drDeleted(dtDeleted.VendorInvestigationReferralIDColumn, DataRowVersion.Original)) Then SQLValues.Append(drDeleted(dtDeleted.VendorInvestigationReferralIDColumn, DataRowVersion.Original) & ",")
            Next
            If SQLValues.Length > 0 Then _
                SQLValues = SQLValues.Remove(SQLValues.Length - 1, 1)
            DBHelper.ExecuteNonQuery(SQLBase.Replace("{SQLValues}", SQLValues.ToString).ToString)
        End If
        SQLBase.Length = 0
        SQLValues.Length = 0
    End Sub

#End Region

#Region " Delete "

    ''' <summary>
    ''' Removes an investigation by calling the DeleteVendorInvestigation procedure with the event
    ''' ID appended as integer text.
    ''' </summary>
    Private Sub DeleteVendorInvestigation(ByVal EventID As Integer)
        Try
            DBHelper.ExecuteNonQuery("exec DeleteVendorInvestigation " & EventID & ";")
        Catch ex As Exception
            Throw
        Finally
            ' The connection is closed only outside a transaction, so a caller that began one can
            ' keep issuing statements on the same connection.
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' In one batch, deletes every referral of the investigation and resets InvestigationStatus and
    ''' ReferredOut to NULL. The investigation row itself is kept.
    ''' </summary>
    Private Sub DeleteFinishInvestigationEvent(ByVal ParentEventID As Integer)
        Try
            DBHelper.ExecuteNonQuery("delete VendorInvestigationReferrals where VendorInvestigationID = " & ParentEventID & "; " & vbCrLf & _
                                     "update VendorInvestigation set InvestigationStatus = null, ReferredOut = null where VendorInvestigationID = " & _
                                     ParentEventID & ";")
        Catch ex As Exception
            Throw
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

#End Region

#Region " Compliance Buy Packages "

#Region " Get "

    ''' <summary>
    ''' Returns two tables in batch order: packages sorted by name as table 0, and all details as
    ''' table 1. The save and delete methods below index the tables by that position.
    ''' </summary>
    Public Function GetComplianceBuyPackages() As DataSet
        Try
            Return DBHelper.ExecuteDataSet("SELECT * FROM ComplianceBuyPackages ORDER BY Name; " & _
                                           "SELECT * FROM ComplianceBuyPackageDetails;")
        Catch ex As Exception
            Throw
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

#End Region

#Region " Save "

    ''' <summary>
    ''' Replaces the detail rows of every package in table 0 with the matching rows of table 1.
    ''' Package rows themselves are not updated. Any failure rolls back every package in the call.
    ''' </summary>
    Public Sub UpdateComplianceBuyPackages(ByVal PackageDS As DataSet)
        Try
            DBHelper.BeginTrans()
            For Each dr As DataRow In PackageDS.Tables(0).Rows
                ' Deleting before inserting means the stored details end up exactly matching table
                ' 1, with no leftovers from the earlier set.
                DeleteComplianceBuyPackageDetails(dr("PackageID"))
                InsertComplianceBuyPackageDetails(dr("PackageID"), PackageDS.Tables(1))
            Next
            DBHelper.CommitTrans()

        Catch ex As Exception
            DBHelper.RollbackTrans()
            Throw
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Inserts every package in table 0 as a new row, relinks its detail rows to the generated ID,
    ''' and then inserts those details, all within one transaction.
    ''' </summary>
    Public Sub SaveComplianceBuyPackages(ByVal PackageDS As DataSet)
        Try
            DBHelper.BeginTrans()
            Dim OrigPackageID As Integer
            For Each dr As DataRow In PackageDS.Tables(0).Rows
                ' The incoming ID is kept so the detail rows still carrying it can be found after
                ' dr takes the identity from SCOPE_IDENTITY.
                OrigPackageID = dr("PackageID")
                dr("PackageID") = DBHelper.ExecuteScalar("INSERT INTO [ComplianceBuyPackages] ([Name],[CreateUserID],[CreateDtTm]) VALUES ('" & _
                                                         CStr(dr("Name")).Replace("'", "''") & "','" & DBHelper.User & "',GETDATE()); select SCOPE_IDENTITY();")
                ' For example, a package with PackageID 3 that receives identity 57 has each
                ' detail row with PackageID 3 changed to 57.
                PackageDS.Tables(1).DefaultView.RowFilter = "PackageID = " & OrigPackageID
                For Each drv As DataRowView In PackageDS.Tables(1).DefaultView
                    drv("PackageID") = dr("PackageID")
                Next
                ' The filter is cleared here; InsertComplianceBuyPackageDetails then sets its own
                ' filter on the new ID.
                PackageDS.Tables(1).DefaultView.RowFilter = ""
                InsertComplianceBuyPackageDetails(dr("PackageID"), PackageDS.Tables(1))
            Next
            DBHelper.CommitTrans()

        Catch ex As Exception
            DBHelper.RollbackTrans()
            Throw
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

#End Region

#Region " Delete "

    ''' <summary>
    ''' Removes each package's details before the package row, so no detail row is left pointing at
    ''' a missing package. All packages are removed in one transaction.
    ''' </summary>
    Public Sub DeleteComplianceBuyPackages(ByVal PackageDS As DataSet)
        Try
            DBHelper.BeginTrans()
            For Each dr As DataRow In PackageDS.Tables(0).Rows
                DeleteComplianceBuyPackageDetails(dr("PackageID"))
                DBHelper.ExecuteNonQuery("delete ComplianceBuyPackages where PackageID = " & CInt(dr("PackageID")) & ";")
            Next
            DBHelper.CommitTrans()

        Catch ex As Exception
            DBHelper.RollbackTrans()
            Throw
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Deletes every detail of one package and relies on the caller's transaction and connection
    ''' handling.
    ''' </summary>
    Private Sub DeleteComplianceBuyPackageDetails(ByRef PackageID As Integer)
        DBHelper.ExecuteNonQuery("delete ComplianceBuyPackageDetails where PackageID = " & PackageID & ";")
    End Sub

#End Region

#Region " Insert "

    ''' <summary>
    ''' Sends all of a package's details as one multi-row INSERT, and returns without touching the
    ''' database when none match. The view's RowFilter is left set to this package afterwards.
    ''' </summary>
    Private Sub InsertComplianceBuyPackageDetails(ByRef PackageID As Integer, ByRef DetailsTable As DataTable)
        DetailsTable.DefaultView.RowFilter = "PackageID = " & PackageID
        If DetailsTable.DefaultView.Count = 0 Then Exit Sub
        With DetailsTable.DefaultView
            Dim sSql As New System.Text.StringBuilder("")
            sSql.AppendLine("INSERT INTO [ComplianceBuyPackageDetails] ")
            sSql.AppendLine("  ([PackageID],[DistributionItemID],[Quantity],[Instrument],[CreateUserID],[CreateDtTm]) ")
            sSql.AppendLine("VALUES ")
            For i As Integer = 0 To .Count - 1
                ' A comma goes before every tuple except the first; two details for package 5 give
                ' VALUES (5,...),(5,...).
                If i > 0 Then sSql.Append(",")
                ' DistributionItemID, Quantity and Instrument all pass through SqlNumber, so each
                ' must convert to Decimal or the whole statement fails before it is sent.
                sSql.AppendLine("(" & PackageID & "," & _
                                  SqlNumber(.Item(i)("DistributionItemID")) & "," & _
                                  SqlNumber(.Item(i)("Quantity")) & "," & _
                                  SqlNumber(.Item(i)("Instrument")) & ",'" & _
                                  DBHelper.User & "',GETDATE())")
            Next
            DBHelper.ExecuteNonQuery(sSql.ToString & ";")
        End With
    End Sub

#End Region

#End Region

#Region " Food Instruments "

    ''' <summary>
    ''' Builds SQL that copies each PeerGroupFoodItem pair into PEERGROUPFOODITEMHISTORY under the
    ''' given change date and user. The left join with the null test skips pairs that already have a
    ''' history row for that date, so running it twice for one date adds no duplicates. An optional
    ''' peer group ID limits the copy to that group and must be numeric.
    ''' </summary>
    Private Shared Function InsertFIHistorySql(ByVal changeDteStr As String, ByVal userId As String, Optional ByVal peerGroupId As String = Nothing) As String
        Dim peerGroupSearch As String = String.Empty
        If Not peerGroupId Is Nothing Then
            peerGroupSearch = String.Format("and item.PEERGROUP = {0}", SqlNumber(peerGroupId))
        End If
        ' The change date and user are declared as variables once, then reused in both the select
        ' list and the join condition.
        Dim sql As String = String.Format("declare @changeDteStr as varchar(20) = '{0}' " & _
                                          "declare @createUserId as varchar(20) = '{1}' " & _
                                          "insert into PEERGROUPFOODITEMHISTORY" & _
                                          "(PEERGROUP, DISTRIBUTIONITEMID, CHANGEDTTIME," & _
                                          "CREATEUSERID, CREATEDTTM)" & _
                                          "select " & _
                                          "item.PEERGROUP, " & _
                                          "item.DISTRIBUTIONITEMID, " & _
                                          "@changeDteStr," & _
                                          "@createUserId, " & _
                                          "GETDATE() " & _
                                          "from PeerGroupFoodItem item " & _
                                          "left join PEERGROUPFOODITEMHISTORY hist on hist.PEERGROUP = item.PEERGROUP and " & _
                                          "hist.DISTRIBUTIONITEMID = item.DISTRIBUTIONITEMID and " & _
                                          "hist.CHANGEDTTIME = @changeDteStr " & _
                                          "where hist.PEERGROUP is null {2}",
                                          If(changeDteStr Is Nothing, Nothing, changeDteStr.Replace("'", "''")),
                                          If(userId Is Nothing, Nothing, userId.Replace("'", "''")),
                                          peerGroupSearch)
        Return sql
    End Function

    ''' <summary>
    ''' Uses CDec and the invariant culture, so the decimal separator is always a period whatever
    ''' the thread culture; for example, 1234.5 becomes "1234.5". A value that can't be converted
    ''' makes CDec throw.
    ''' </summary>
    Private Shared Function SqlNumber(ByVal value As Object) As String
        Return CDec(value).ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function

#End Region

#Region " Snap "

    ''' <summary>
    ''' Deletes the SNAP record with the given ID through DeleteBeforeLoad, using the key set on a
    ''' new VendorEventSNAP. A failure calls RollbackTrans and is then rethrown.
    ''' </summary>
    Public Sub DeleteVendorEventSNAP(ByVal pVendorSNAPId As Integer)
        Dim svendorsnap As VendorEventSNAP = Nothing
        Try
            svendorsnap = New VendorEventSNAP
            svendorsnap.VendorSNAPId = pVendorSNAPId
            WIC.Common.modDBHelper.DeleteBeforeLoad(Me.DBHelper, svendorsnap)
        Catch ex As Exception
            DBHelper.RollbackTrans()
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
            svendorsnap = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Loads the SNAP record whose key is pVendorSNAPId and returns the object that DBHelper.Load
    ''' filled in.
    ''' </summary>
    Public Function GetVendorEventSNAP(ByVal pVendorSNAPId As Integer) As VendorEventSNAP
        Dim svendorsnap As VendorEventSNAP = Nothing
        Try
            svendorsnap = New VendorEventSNAP
            svendorsnap.VendorSNAPId = pVendorSNAPId
            Me.DBHelper.Load(svendorsnap)
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
        Return svendorsnap
    End Function

    ''' <summary>
    ''' Saves the event and its SNAP record in one transaction. If either argument is Nothing, the
    ''' method does nothing.
    ''' </summary>
    Public Sub SaveVendorEventSNAP(ByVal VendorEvent As VendorEvent, ByVal VendorEventSNAP As VendorEventSNAP)
        Try
            If Not VendorEvent Is Nothing AndAlso Not VendorEventSNAP Is Nothing Then
                DBHelper.BeginTrans()
                DBHelper.Save(VendorEvent)
                ' The SNAP record's key is copied from the event only after the event is saved, so
                ' it gets the EventId the save left on the event.
                VendorEventSNAP.VendorSNAPId = VendorEvent.EventId
                DBHelper.Save(VendorEventSNAP)
                DBHelper.CommitTrans()
            End If
        Catch ex As Exception
            DBHelper.RollbackTrans()
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

#End Region

#End Region

End Class
