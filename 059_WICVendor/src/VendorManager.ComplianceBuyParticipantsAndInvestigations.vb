' Loads and saves compliance buy participants and investigators as whole tables, saves a single
' compliance buy under a newly generated id, and loads and saves a vendor investigation dataset.
' Each table save runs inside one DBHelper transaction and works through the added rows, then the
' modified rows, then the deleted rows, building parameterized SQL for each row. The participant
' and investigator saves pick fields by column position, so they depend on the column order their
' matching Get method returns; the vendor investigation save picks fields by column name. Every
' method shares DBHelper's connection and transaction, and the cleanup code closes the connection
' only when no transaction is still open.
Imports System.Data.OleDb
Imports Ralrivel.PrineTix
Imports System.Data.SqlClient
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.BusinessObject
Imports System.Text
Imports WIC.Common
Imports WIC.FoodInstruments
Imports WIC.WicBPObject

Partial Public Class VendorManager
    Inherits BusinessManagerBase

    ''' <summary>
    ''' Every compliance buy participant, in the column order SaveComplianceBuyParticipants reads
    ''' back: id, first name, middle initial, last name, StateWicId, the create and modify
    ''' audit columns, then PKey (the id again), InUse (1 when a compliance buy names the
    ''' participant's StateWicId, so it may not be deleted), Name ("First Last"), then the household and date of
    ''' birth that 064 frmComplianceBuyManagement gives the compliance buy.
    ''' </summary>
    Public Function GetComplianceBuyParticipants() As DataTable
        Try
            Dim sql As New StringBuilder
            sql.AppendLine("SELECT P.ComplianceBuyParticipantID, P.FirstName, P.MiddleInitial, P.LastName, P.StateWicId,")
            sql.AppendLine("       P.CreateUserID, P.CreateDtTm, P.ModifyUserID, P.ModifyDtTm,")
            sql.AppendLine("       P.ComplianceBuyParticipantID AS PKey,")
            ' InUse is worked out per row with EXISTS, so a participant counts as in use when at
            ' least one ComplianceBuy row carries the same StateWicId, no matter how many do.
            sql.AppendLine("       CASE WHEN EXISTS (SELECT 1 FROM ComplianceBuy CB WHERE CB.StateWicId = P.StateWicId) THEN 1 ELSE 0 END AS InUse,")
            sql.AppendLine("       P.FirstName + ' ' + P.LastName AS Name, P.HouseholdID, P.DateOfBirth")
            sql.AppendLine("FROM ComplianceBuyParticipant P")
            sql.AppendLine("ORDER BY P.LastName, P.FirstName")
            ' The first result table is copied out of its DataSet so it can be renamed and handed
            ' back on its own; the save methods return this same shape after a save.
            Dim result As DataTable = DBHelper.ExecuteDataSet(sql.ToString).Tables(0).Copy()
            result.TableName = "ComplianceBuyParticipant"
            Return result
        Finally
            ' The connection is closed only when no transaction is open, so a call made while a
            ' caller's transaction is still running leaves that transaction's connection open.
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Every compliance buy investigator, in the column order SaveComplianceBuyInvestigators
    ''' reads back: id, first name, middle initial, last name, the create and modify audit
    ''' columns, then PKey (the id again), InUse (1 when a compliance buy names the
    ''' investigator, so it may not be deleted) and Name ("First Last").
    ''' </summary>
    Public Function GetComplianceBuyInvestigators() As DataTable
        Try
            Dim sql As New StringBuilder
            sql.AppendLine("SELECT I.ComplianceBuyInvestigatorID, I.FirstName, I.MiddleInitial, I.LastName,")
            sql.AppendLine("       I.CreateUserID, I.CreateDtTm, I.ModifyUserID, I.ModifyDtTm,")
            sql.AppendLine("       I.ComplianceBuyInvestigatorID AS PKey,")
            ' Unlike participants, investigators are matched to compliance buys by investigator
            ' id, not by StateWicId.
            sql.AppendLine("       CASE WHEN EXISTS (SELECT 1 FROM ComplianceBuy CB WHERE CB.ComplianceBuyInvestigatorID = I.ComplianceBuyInvestigatorID) THEN 1 ELSE 0 END AS InUse,")
            sql.AppendLine("       I.FirstName + ' ' + I.LastName AS Name")
            sql.AppendLine("FROM ComplianceBuyInvestigator I")
            sql.AppendLine("ORDER BY I.LastName, I.FirstName")
            ' The copied table is renamed to the entity name so callers get a predictably named
            ' table whatever name the query result had.
            Dim result As DataTable = DBHelper.ExecuteDataSet(sql.ToString).Tables(0).Copy()
            result.TableName = "ComplianceBuyInvestigator"
            Return result
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' This function saves the compliance buy participant in the database.
    ''' </summary>
    ''' <param name="dt"></param>
    ''' <remarks></remarks>
    Public Function SaveComplianceBuyParticipants(ByVal dt As DataTable) As DataTable
        ' GetChanges gives Nothing when no row is added, modified or deleted; the caller then gets
        ' Nothing back instead of a refreshed list and should keep its own table.
        If IsNothing(dt.GetChanges) Then
            Return Nothing
        End If
        Dim returnDatatable As DataTable
        Dim transStarted As Boolean = False
        Try
            Dim command As New SqlCommand("", DBHelper.DatabaseConnection)
            Dim machineId As String = Common.Utilities.GetMachineId
            Dim statement As New StringBuilder
            Dim value As New StringBuilder
            ' Rows still holds rows marked Deleted until AcceptChanges, so a table whose only
            ' changes are deletions still enters this block.
            If (dt.Rows.Count > 0) Then
                Dim dtRecords As DataTable
                Dim i As Integer
                Dim j As Integer

                DBHelper.BeginTrans()
                command.Transaction = DBHelper.Transaction()
                ' The flag is set only after BeginTrans succeeds, so the Catch rolls back only a
                ' transaction this method opened.
                transStarted = True

                ' Inserts run first, then updates, then deletes, each as a separate GetChanges
                ' copy of the caller's table; the caller's row states are not touched.
                dtRecords = dt.GetChanges(DataRowState.Added)
                If (Not IsNothing(dtRecords)) Then
                    For i = 0 To dtRecords.Rows.Count - 1
                        statement.Length = 0
                        command.Parameters.Clear()
                        ' The id is declared and filled in the same batch as the INSERT, so the
                        ' value GetNextWicId returns goes straight into the STATEWICID column and
                        ' any StateWicId the caller typed for a new row is ignored.
                        statement.AppendLine("DECLARE @StateWicId varchar(8); ")
                        statement.AppendLine("exec GetNextWicId @MachineId, @StateWicId OUTPUT ; ")
                        command.Parameters.AddWithValue("@MachineId", If(machineId, String.Empty))
                        statement.AppendLine("INSERT INTO ComplianceBuyParticipant ")
                        statement.AppendLine("(FirstName, MiddleInitial, LastName, STATEWICID, CreateUserID, CreateDtTm) ")
                        statement.AppendLine("VALUES (")

                        ' Columns are read by position in the order GetComplianceBuyParticipants
                        ' returns: 1 first name, 2 middle initial, 3 last name, 4 StateWicId, 5
                        ' CreateUserID, 6 CreateDtTm; columns 7 and later are skipped for inserts.
                        For j = 1 To dtRecords.Columns.Count - 1
                            value.Length = 0
                            ' DBNull and an empty string both leave the builder empty, and both
                            ' become SQL NULL below; for a row ("Ann", "", "Lee") the VALUES list
                            ' starts "@Value1, NULL, @Value3".
                            If (Not IsDBNull(dtRecords.Rows(i)(j))) Then
                                value.Append(dtRecords.Rows(i)(j))
                            End If
                            ' Case 6 closes the VALUES list with GETDATE() and the statement
                            ' terminator, so the statement is only complete when the table reaches
                            ' column 6.
                            Select Case j
                                Case 1, 2, 3
                                    If (value.Length = 0) Then
                                        statement.AppendLine("NULL, ")
                                    Else
                                        statement.AppendLine("@Value" & j & ", ")
                                        command.Parameters.AddWithValue("@Value" & j, value.ToString)
                                    End If
                                Case 4
                                    statement.AppendLine("@StateWicId, ")
                                Case 5
                                    statement.AppendLine("@User, ")
                                    command.Parameters.AddWithValue("@User", If(DBHelper.User, String.Empty))
                                Case 6
                                    ' CreateDtTm comes from the database clock, not from the row
                                    ' or the client machine.
                                    statement.AppendLine("GETDATE() );")
                            End Select
                        Next
                        command.CommandText = statement.ToString
                        command.ExecuteNonQuery()
                    Next
                End If

                dtRecords = dt.GetChanges(DataRowState.Modified)
                If (Not IsNothing(dtRecords)) Then
                    For i = 0 To dtRecords.Rows.Count - 1
                        statement.Length = 0
                        command.Parameters.Clear()
                        statement.AppendLine("UPDATE ComplianceBuyParticipant ")
                        statement.AppendLine("SET ")

                        ' Only first name, middle initial, last name and the modify audit columns
                        ' (positions 7 and 8) are written; StateWicId, the create audit columns
                        ' and positions 9 and later, such as PKey, InUse and Name, keep their
                        ' stored values.
                        For j = 1 To dtRecords.Columns.Count - 1
                            value.Length = 0
                            If (Not IsDBNull(dtRecords.Rows(i)(j))) Then
                                value.Append(dtRecords.Rows(i)(j))
                            End If
                            Select Case j
                                Case 1
                                    If value.Length = 0 Then
                                        statement.AppendLine("FirstName = NULL, ")
                                    Else
                                        statement.AppendLine("FirstName = @FirstName, ")
                                        command.Parameters.AddWithValue("@FirstName", value.ToString())
                                    End If
                                Case 2
                                    If value.Length = 0 Then
                                        statement.AppendLine("MiddleInitial = NULL, ")
                                    Else
                                        statement.AppendLine("MiddleInitial = @MiddleInitial, ")
                                        command.Parameters.AddWithValue("@MiddleInitial", value.ToString())
                                    End If
                                Case 3
                                    If value.Length = 0 Then
                                        statement.AppendLine("LastName = NULL, ")
                                    Else
                                        statement.AppendLine("LastName = @LastName, ")
                                        command.Parameters.AddWithValue("@LastName", value.ToString())
                                    End If
                                Case 7
                                    statement.AppendLine("ModifyUserID = @User, ")
                                    command.Parameters.AddWithValue("@User", If(DBHelper.User, String.Empty))
                                Case 8
                                    ' This assignment has no trailing comma, so it must stay the
                                    ' last SET item before the WHERE clause appended next.
                                    statement.AppendLine("ModifyDtTm = GETDATE() ")
                            End Select
                        Next
                        statement.AppendLine("WHERE ComplianceBuyParticipantID = @Id;")
                        ' The row is found by the current value of column 0, the participant id.
                        command.Parameters.AddWithValue("@Id", dtRecords.Rows(i)(0))
                        command.CommandText = statement.ToString
                        command.ExecuteNonQuery()
                    Next
                End If

                dtRecords = dt.GetChanges(DataRowState.Deleted)
                If (Not IsNothing(dtRecords)) Then
                    For i = 0 To dtRecords.Rows.Count - 1
                        command.Parameters.Clear()
                        command.CommandText =
                            "DELETE ComplianceBuyParticipant WHERE ComplianceBuyParticipantID = @Id;"
                        ' The values of a deleted row can only be read from its Original version;
                        ' reading the current version of a deleted row throws.
                        command.Parameters.AddWithValue("@Id", dtRecords.Rows(i)(0, DataRowVersion.Original))
                        command.ExecuteNonQuery()
                    Next
                End If
            End If
            DBHelper.CommitTrans()
            ' The list is read again after the commit, so new rows come back with their generated
            ' ids and StateWicIds, and every row comes back with fresh audit columns and InUse
            ' flags.
            returnDatatable = GetComplianceBuyParticipants()
        Catch ex As Exception
            If transStarted Then
                ' The rollback runs before the exception is rethrown, so no partial insert, update
                ' or delete from this batch stays in the database.
                DBHelper.RollbackTrans()
            End If
            Throw ex
        Finally
            ' After a commit or rollback no transaction is open, so the connection is closed here
            ' unless a caller's transaction is still running.
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
        Return returnDatatable
    End Function

    ''' <summary>
    ''' This function saves the buy investigator in the database.
    ''' </summary>
    ''' <param name="dt"></param>
    ''' <remarks></remarks>
    Public Function SaveComplianceBuyInvestigators(ByVal dt As DataTable) As DataTable
        If IsNothing(dt.GetChanges) Then
            Return Nothing
        End If
        Dim returnDatatable As DataTable
        Dim transStarted As Boolean = False
        Try
            Dim command As New SqlCommand("", DBHelper.DatabaseConnection)
            Dim machineId As String = Common.Utilities.GetMachineId
            Dim statement As New StringBuilder
            Dim value As New StringBuilder
            If (dt.Rows.Count > 0) Then
                Dim dtRecords As DataTable
                Dim i As Integer
                Dim j As Integer

                DBHelper.BeginTrans()
                command.Transaction = DBHelper.Transaction()
                transStarted = True

                ' New investigators get a database identity by insert only; unlike participants,
                ' no StateWicId is generated.
                dtRecords = dt.GetChanges(DataRowState.Added)
                If (Not IsNothing(dtRecords)) Then
                    For i = 0 To dtRecords.Rows.Count - 1
                        statement.Length = 0
                        command.Parameters.Clear()
                        statement.AppendLine("INSERT INTO ComplianceBuyInvestigator ")
                        statement.AppendLine("(FirstName, MiddleInitial, LastName, CreateUserID, CreateDtTm) ")
                        statement.AppendLine("VALUES (")

                        ' Positions follow GetComplianceBuyInvestigators: 1 to 3 are the name
                        ' parts, 4 is CreateUserID and 5 is CreateDtTm, where GETDATE() also
                        ' closes the VALUES list.
                        For j = 1 To dtRecords.Columns.Count - 1
                            value.Length = 0
                            If (Not IsDBNull(dtRecords.Rows(i)(j))) Then
                                value.Append(dtRecords.Rows(i)(j))
                            End If
                            Select Case j
                                Case 1, 2, 3
                                    If (value.Length = 0) Then
                                        statement.AppendLine("NULL, ")
                                    Else
                                        statement.AppendLine("@Value" & j & ", ")
                                        command.Parameters.AddWithValue("@Value" & j, value.ToString)
                                    End If
                                Case 4
                                    statement.AppendLine("@User, ")
                                    command.Parameters.AddWithValue("@User", If(DBHelper.User, String.Empty))
                                Case 5
                                    statement.AppendLine("GETDATE() );")
                            End Select
                        Next
                        command.CommandText = statement.ToString
                        command.ExecuteNonQuery()
                    Next
                End If

                dtRecords = dt.GetChanges(DataRowState.Modified)
                If (Not IsNothing(dtRecords)) Then
                    For i = 0 To dtRecords.Rows.Count - 1
                        statement.Length = 0
                        command.Parameters.Clear()
                        statement.AppendLine("UPDATE ComplianceBuyInvestigator ")
                        statement.AppendLine("SET ")

                        ' For updates only the name parts and the modify audit columns at
                        ' positions 6 and 7 are written; position 7 has no trailing comma and so
                        ' must be the last SET item before WHERE.
                        For j = 1 To dtRecords.Columns.Count - 1
                            value.Length = 0
                            If (Not IsDBNull(dtRecords.Rows(i)(j))) Then
                                value.Append(dtRecords.Rows(i)(j))
                            End If
                            Select Case j
                                Case 1
                                    If value.Length = 0 Then
                                        statement.AppendLine("FirstName = NULL, ")
                                    Else
                                        statement.AppendLine("FirstName = @FirstName, ")
                                        command.Parameters.AddWithValue("@FirstName", value.ToString())
                                    End If
                                Case 2
                                    If value.Length = 0 Then
                                        statement.AppendLine("MiddleInitial = NULL, ")
                                    Else
                                        statement.AppendLine("MiddleInitial = @MiddleInitial, ")
                                        command.Parameters.AddWithValue("@MiddleInitial", value.ToString())
                                    End If
                                Case 3
                                    If value.Length = 0 Then
                                        statement.AppendLine("LastName = NULL, ")
                                    Else
                                        statement.AppendLine("LastName = @LastName, ")
                                        command.Parameters.AddWithValue("@LastName", value.ToString())
                                    End If
                                Case 6
                                    statement.AppendLine("ModifyUserID = @User, ")
                                    command.Parameters.AddWithValue("@User", If(DBHelper.User, String.Empty))
                                Case 7
                                    statement.AppendLine("ModifyDtTm = GETDATE() ")
                            End Select
                        Next
                        statement.AppendLine("WHERE ComplianceBuyInvestigatorID = @Id;")
                        command.Parameters.AddWithValue("@Id", dtRecords.Rows(i)(0))
                        command.CommandText = statement.ToString
                        command.ExecuteNonQuery()
                    Next
                End If

                dtRecords = dt.GetChanges(DataRowState.Deleted)
                If (Not IsNothing(dtRecords)) Then
                    For i = 0 To dtRecords.Rows.Count - 1
                        command.Parameters.Clear()
                        command.CommandText =
                            "DELETE ComplianceBuyInvestigator WHERE ComplianceBuyInvestigatorID = @Id;"
                        ' As with participants, the key of a deleted row is read from its Original
                        ' version.
                        command.Parameters.AddWithValue("@Id", dtRecords.Rows(i)(0, DataRowVersion.Original))
                        command.ExecuteNonQuery()
                    Next
                End If
            End If
            DBHelper.CommitTrans()
            ' Re-reading after the commit returns current ids, audit values and InUse flags for
            ' the caller to bind.
            returnDatatable = GetComplianceBuyInvestigators()
        Catch ex As Exception
            If transStarted Then
                DBHelper.RollbackTrans()
            End If
            Throw ex
        Finally
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
        Return returnDatatable
    End Function

    ''' <summary>
    ''' This method saves only the compliance buy with a unique complinace buy id.
    ''' </summary>
    ''' <param name="cb"></param>
    ''' <remarks></remarks>
    Public Function SaveOnlyComplianceBuy(ByVal cb As ComplianceBuy) As Integer
        Try
            DBHelper.BeginTrans()
            ' The new key comes from the GetNextValue procedure's output, selected back so
            ' ExecuteScalar can return it; apostrophes in the current principal's name are doubled
            ' because the name is spliced into the SQL text, so "O'Neil" is sent as 'O''Neil'.
            cb.ComplianceBuyId = CInt(DBHelper.ExecuteScalar("declare @id numeric(10,0); exec GetNextValue 'EventFollowUp', '" & _
                 Replace(Threading.Thread.CurrentPrincipal.Identity.Name, "'", "''") & "', @id OUTPUT; select @id;"))
            ' The id is assigned to cb before the save, so the saved row and the returned value
            ' carry the same key.
            DBHelper.Save(cb)
            DBHelper.CommitTrans()

            Return cb.ComplianceBuyId

        Catch ex As Exception
            ' Any failure, whether in id generation or in the save, rolls back the transaction
            ' opened above before the exception goes back to the caller.
            DBHelper.RollbackTrans()
            Throw
        Finally
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function

    ''' <summary>
    ''' This function returns the VendorInvestigationRecords dataset.
    ''' 
    ''' Dataset is composed of tables:
    '''     |==> VendorInvestigation
    '''     |==> VendorInvestigationDetails
    '''     |==> VendorInvestigationReferrals
    ''' </summary>
    ''' <param name="VendorInvestigationID"></param>
    ''' <returns></returns>
    ''' <remarks>
    ''' </remarks>
    Public Function GetVendorInvestigation(ByVal VendorInvestigationID As Integer) As dsVendorInvestigationRecords
        ' The typed dataset supplies the three table schemas; the query results are merged into it
        ' rather than returned directly.
        Dim ds As New dsVendorInvestigationRecords
        Try
            ' The id is an Integer, so each of the three SELECTs is built from digits only; all
            ' three run in one batch and come back as result tables 0, 1 and 2 in that order.
            Dim rds As DataSet = DBHelper.ExecuteDataSet("SELECT VendorInvestigationID,VendorID,DateInitiated," & _
                                                                                            "AnalysisStart,AnalysisEnd," & _
                                                                                            "Description,HighRiskScore," & _
                                                                                            "InvestigationStatus,ReferredOut," & _
                                                                                            "CreateUserID " & _
                                                                                            "FROM VendorInvestigation " & _
                                                                                            "WHERE VendorInvestigationID = " & VendorInvestigationID & ";" & _
                                      "SELECT VendorInvestigationDetailsID,VendorInvestigationID,WasAssignedBy," & _
                                                                                                "HighRiskCriteriaID,OtherDescription " & _
                                                                                                "FROM VendorInvestigationDetails " & _
                                                                                                "WHERE VendorInvestigationID = " & VendorInvestigationID & ";" & _
                                      "SELECT VendorInvestigationReferralID,VendorInvestigationID,ReferredTo " & _
                                                                                                "FROM VendorInvestigationReferrals " & _
                                                                                                "WHERE VendorInvestigationID = " & VendorInvestigationID & ";")

            ' Each result table is renamed to the typed table at the same position so Merge
            ' matches them; if the batch returned fewer tables, an empty copy of the typed table
            ' fills the gap, so two returned tables would get a blank VendorInvestigationReferrals
            ' copy at position 2.
            For iTable As Integer = 0 To CInt(ds.Tables.Count) - 1
                If rds.Tables.Count < iTable + 1 Then
                    rds.Tables.Add(ds.Tables(iTable).Copy)
                End If
                rds.Tables(iTable).TableName = ds.Tables(iTable).TableName
            Next

            ds.Merge(rds)
            ' AcceptChanges marks the merged rows Unchanged, so a later SaveVendorInvestigation
            ' only acts on edits made after loading.
            ds.AcceptChanges()
        Catch ex As Exception
            ' On failure the connection is closed before the exception is rethrown.
            DBHelper.DatabaseConnection.Close()
            Throw ex
        End Try
        Return ds
    End Function

    ''' <summary>
    ''' Save the Vendor Investigation record
    ''' 
    ''' Dataset is composed of tables:
    '''     |==> VendorInvestigation table
    '''     |==> VendorInvestigationDetails table
    '''     |==> VendorInvestigationReferrals table
    ''' 
    ''' </summary>
    ''' <param name="ds"></param>
    ''' <returns></returns>
    ''' <remarks>
    ''' Dataset dsVendorInvestigationRecords contains:
    '''     VendorInvestigation table
    '''     VendorInvestigationDetails table
    '''     VendorInvestigationReferrals table
    ''' </remarks>
    Public Function SaveVendorInvestigation( _
        ByVal ds As dsVendorInvestigationRecords _
        ) As dsVendorInvestigationRecords
        Try
            ' One transaction covers all three tables, so a failure in the details or referrals
            ' step also rolls back the VendorInvestigation changes.
            DBHelper.BeginTrans()

            ' The two builders are shared by the three steps below; each step clears them before
            ' use and leaves them empty when done.
            Dim SQLBase As New StringBuilder
            Dim SQLValues As New StringBuilder
            Dim sValue As String = ""

            '========================================
            'Save the records in the VendorInvestigation table
            '========================================
            SaveVendorInvestigation(ds, SQLBase, SQLValues)

            '========================================
            'Save the records in the VendorInvestigationDetails table
            '========================================
            SaveVendorInvestigationDetails(ds, SQLBase, SQLValues)

            '========================================
            'Save the records in the VendorInvestigationReferrals table
            '========================================
            SaveVendorInvestigationReferrals(ds, SQLBase, SQLValues)

            DBHelper.CommitTrans()

            ' AcceptChanges must come after all three steps because each step finds its work
            ' through GetChanges; running it earlier would leave nothing to save. The dataset
            ' returned is the caller's own, keyed with whatever ids it already held.
            ds.AcceptChanges()
        Catch ex As Exception
            'Rollback transaction; exception should be handled at the Web service
            DBHelper.RollbackTrans()
            DBHelper.DatabaseConnection.Close()
            Throw ex
        End Try

        Return ds
    End Function

    ''' <summary>
    ''' Saves records in the VendorInvestigation table
    ''' </summary>
    ''' <param name="ds">dsVendorInvestigationRecords dataset that contains the table to save</param>
    ''' <param name="SQLBase">StringBuilder pre-created to be used as part of the query</param>
    ''' <param name="SQLValues">StringBuilder pre-created to be used as part of the query</param>
    ''' <remarks></remarks>
    Private Sub SaveVendorInvestigation(ByRef ds As dsVendorInvestigationRecords, _
                                        ByRef SQLBase As StringBuilder, ByRef SQLValues As StringBuilder)
        ' Works through added, modified and deleted rows of the VendorInvestigation table using
        ' the caller's transaction; it neither commits nor rolls back, so it must run between the
        ' public method's BeginTrans and CommitTrans.
        Dim dTable As dsVendorInvestigationRecords.VendorInvestigationDataTable
        Dim sValue As String = ""
        Dim paramName As String
        Dim command As New SqlCommand("", DBHelper.DatabaseConnection)
        command.Transaction = DBHelper.Transaction()
        ' The builder is used only to quote column names, so a name like Description becomes
        ' [Description]; it needs no connection for this.
        Dim quoter As New SqlCommandBuilder

        '========================================
        'Save the records in the VendorInvestigation table
        '========================================
        dTable = ds.VendorInvestigation.GetChanges(DataRowState.Added)
        If Not IsNothing(dTable) Then
            For Each dr As dsVendorInvestigationRecords.VendorInvestigationRow In dTable
                SQLBase.Length = 0
                SQLValues.Length = 0
                command.Parameters.Clear()

                SQLBase.Append("INSERT INTO VendorInvestigation (")
                SQLValues.Append("VALUES (")

                For Each dc As DataColumn In dTable.Columns
                    '=== Check for NULL value
                    If IsDBNull(dr(dc)) OrElse _
                           String.IsNullOrEmpty(CStr(dr(dc))) Then
                        '=== Do not include CreateUserID here, it is added at the end of the statement
                        If dc.ColumnName <> dTable.CreateUserIDColumn.ColumnName Then
                            SQLBase.Append(quoter.QuoteIdentifier(dc.ColumnName) & ",")
                            SQLValues.Append("NULL,")
                        End If
                        Continue For
                    Else
                        If Not IsDBNull(dr(dc)) Then
                            sValue = CStr(dr(dc))
                        Else
                            sValue = "NULL"
                        End If
                        ' Parameter names come from the running parameter count, so the first
                        ' non-null column gets @p0 and the next gets @p1; columns written as NULL
                        ' add no parameter and leave no gaps in the numbering.
                        paramName = "@p" & command.Parameters.Count

                        '=== Check for column name
                        Select Case dc.ColumnName
                            ' The id and HighRiskScore are passed with their typed values; every
                            ' other column is sent as the text CStr produced.
                            Case dTable.VendorInvestigationIDColumn.ColumnName, _
                                 dTable.HighRiskScoreColumn.ColumnName
                                SQLBase.Append(quoter.QuoteIdentifier(dc.ColumnName) & ",")
                                SQLValues.Append(paramName & ",")
                                command.Parameters.AddWithValue(paramName, dr(dc))
                            Case dTable.CreateUserIDColumn.ColumnName
                                '=== CreateUserID is added at the end of the statement
                                Continue For
                            Case Else
                                SQLBase.Append(quoter.QuoteIdentifier(dc.ColumnName) & ",")
                                ' In this branch a value whose text is exactly NULL is written as
                                ' SQL NULL instead of as a parameter.
                                If sValue = "NULL" Then
                                    SQLValues.Append(sValue & ",")
                                Else
                                    SQLValues.Append(paramName & ",")
                                    command.Parameters.AddWithValue(paramName, sValue)
                                End If
                        End Select
                    End If
                Next

                '=== Add columns and values
                SQLBase.Append("CreateUserID,CreateDtTm,ModifyUserID,ModifyDtTm) ")
                ' The four audit columns are always appended after the row's own columns;
                ' CreateUserID from the row is never sent, and both user columns take
                ' DBHelper.User while both times take the database clock.
                SQLValues.Append("@User,GETDATE(),@User,GETDATE());")
                command.Parameters.AddWithValue("@User", If(DBHelper.User, String.Empty))

                command.CommandText = SQLBase.ToString & SQLValues.ToString
                command.ExecuteNonQuery()
            Next
        End If

        '=== Check to see if there are modified records to update
        dTable = ds.VendorInvestigation.GetChanges(DataRowState.Modified)
        If Not IsNothing(dTable) Then
            For Each dr As dsVendorInvestigationRecords.VendorInvestigationRow In dTable
                SQLBase.Length = 0
                command.Parameters.Clear()

                SQLBase.Append("UPDATE VendorInvestigation SET ")

                For Each dc As DataColumn In dTable.Columns
                    '=== Check for NULL value
                    If IsDBNull(dr(dc)) OrElse _
                           String.IsNullOrEmpty(CStr(dr(dc))) Then
                        If dc.ColumnName <> dTable.CreateUserIDColumn.ColumnName Then
                            SQLBase.Append(quoter.QuoteIdentifier(dc.ColumnName) & " = NULL,")
                        End If
                        Continue For
                    Else
                        sValue = CStr(dr(dc))
                        paramName = "@p" & command.Parameters.Count

                        '=== Check for column name
                        Select Case dc.ColumnName
                            Case dTable.VendorInvestigationIDColumn.ColumnName, _
                                 dTable.HighRiskScoreColumn.ColumnName
                                SQLBase.Append(quoter.QuoteIdentifier(dc.ColumnName) & " = " & paramName & ",")
                                command.Parameters.AddWithValue(paramName, dr(dc))
                            Case dTable.CreateUserIDColumn.ColumnName
                                '=== CreateUserID is not changed on update
                                Continue For
                            Case Else
                                SQLBase.Append(quoter.QuoteIdentifier(dc.ColumnName) & " = " & paramName & ",")
                                command.Parameters.AddWithValue(paramName, sValue)
                        End Select
                    End If
                Next

                '=== SB append with modifier and date
                SQLBase.Append("ModifyUserID = @User,ModifyDtTm = GETDATE() where VendorInvestigationID = @Id;")
                ' @User and @Id are added after the @p parameters, so their names cannot clash
                ' with the numbered ones.
                command.Parameters.AddWithValue("@User", If(DBHelper.User, String.Empty))
                command.Parameters.AddWithValue("@Id", dr.VendorInvestigationID)

                '=== Execute UPDATE statement
                command.CommandText = SQLBase.ToString
                command.ExecuteNonQuery()
            Next
        End If

        '========================================
        'Delete records in the VendorInvestigation table
        '========================================
        '=== Check to see if there are deleted records to update
        dTable = ds.VendorInvestigation.GetChanges(DataRowState.Deleted)
        If Not IsNothing(dTable) AndAlso dTable.Rows.Count > 0 Then
            SQLBase.Length = 0
            SQLValues.Length = 0

            ' All deleted investigations go into a single DELETE whose IN list replaces the
            ' {SQLValues} placeholder below.
            SQLBase.Append("DELETE VendorInvestigation WHERE VendorInvestigationID in({SQLValues});")
            command.Parameters.Clear()

            For Each dr As dsVendorInvestigationRecords.VendorInvestigationRow In dTable
                ' Only keys whose Original value is numeric are added; with deleted ids 5 and 9
                ' the list is "@Id0,@Id1,", and the trailing comma is trimmed below.
                If IsNumeric(dr(dTable.VendorInvestigationIDColumn, DataRowVersion.Original)) Then
                    paramName = "@Id" & command.Parameters.Count
                    SQLValues.Append(paramName & ",")
                    command.Parameters.AddWithValue(paramName, dr(dTable.VendorInvestigationIDColumn, DataRowVersion.Original))
                End If
            Next

            If SQLValues.Length > 0 Then
                SQLValues = SQLValues.Remove(SQLValues.Length - 1, 1)
            End If

            ' The placeholder is swapped for the parameter list, so the example gives "...
            ' VendorInvestigationID in(@Id0,@Id1);".
            command.CommandText = SQLBase.Replace("{SQLValues}", SQLValues.ToString).ToString
            command.ExecuteNonQuery()
        End If

        ' The builders are passed by reference and shared with the later detail and referral
        ' steps, so they are emptied before control returns.
        SQLBase.Length = 0
        SQLValues.Length = 0
    End Sub

End Class
