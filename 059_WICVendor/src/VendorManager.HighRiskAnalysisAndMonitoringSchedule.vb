' Saves high-risk analysis results and handles the vendor geographical area screens, the lookup of
' UPCs that have a distribution ID, and the monitoring visit schedule. SaveHighRiskAnalysisResults
' reads one summary row, may clear and preserve fiscal-year data, and then walks the detail rows.
' It creates a parent HighRiskAnalysisResults row whenever the vendor changes, inserts each detail
' under that parent, and then writes the summed risk score back to the parent. All methods share
' DBHelper's connection and transaction. The area and vendor-area savers open their own
' transaction. The monitoring-visit methods join a transaction the caller has already begun, or
' else begin and commit one themselves.
Option Explicit On
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Linq
Imports System.Text
Imports Vqs.Common
Imports Vqs.Xml
Imports WIC.Common
Imports WIC.FoodInstruments
Imports WIC.Reporting

Partial Public Class VendorManager
    Inherits BusinessManagerBase

#Region "Save Highrisk Analysis Results"
    ''' <summary>
    ''' This method saves the HighRiskAnalysisResults and HighRiskAnalysisResultsDetails tables to the database
    ''' </summary>
    ''' <param name="ds">dsHighRiskAnalysisResults</param>
    ''' <returns>dsHighRiskAnalysisResults</returns>
    Public Function SaveHighRiskAnalysisResults(ByVal ds As dsHighRiskAnalysisResults) As dsHighRiskAnalysisResults
        Dim vendorID As String
        Dim vendorHighRiskScore As Decimal
        Dim analysisDate As Date
        Dim fiscalYear As String
        Dim endDate As Date
        Dim strInsert As System.Text.StringBuilder
        Dim strValues As System.Text.StringBuilder
        Dim vendorAnalysisDate As Date
        Dim vendorTipAnalysis As String
        Dim vendorHighRiskScore4FY As Decimal
        Dim excpTip As Exception
        Dim excpFiscalYear As Exception
        Dim spName As String
        Dim vendorColumnValue As String
        Dim vendorRow As WIC.Vendor.dsHighRiskAnalysisResults.HighRiskAnalysisResultsDetailsRow
        Dim column As DataColumn
        Dim exc As Exception
        Dim command As SqlCommand

        ' Everything below runs inside one DBHelper transaction. Any exception rolls back all
        ' deletes and inserts made so far, closes the connection and rethrows.
        Try
            'Begin transaction
            DBHelper.BeginTrans()
            strInsert = New System.Text.StringBuilder
            strValues = New System.Text.StringBuilder

            vendorColumnValue = ""
            command = Nothing

            'Get start date from the first row.
            vendorAnalysisDate = CDate(ds.AnalysisSummary.Rows(0)("StartDate"))
            endDate = CDate(ds.AnalysisSummary.Rows(0)("EndDate"))
            analysisDate = CDate(ds.AnalysisSummary.Rows(0)("AnalysisDate"))

            ' A missing, null or unconvertible TipAnalysis value falls back to "N".
            ' CreateHighRiskAnalysisResultsRecord stores anything other than "Y" as NULL.
            Try
                vendorTipAnalysis = CStr(ds.AnalysisSummary.Rows(0)("TipAnalysis"))
            Catch excpTip
                vendorTipAnalysis = "N"
            End Try

            ' A missing or null FiscalYear falls back to an empty string. That skips the
            ' fiscal-year steps below and makes each parent row store NULL for the year.
            Try
                fiscalYear = CStr(ds.AnalysisSummary.Rows(0)("FiscalYear"))
            Catch excpFiscalYear
                fiscalYear = ""
            End Try

            ' Only a four-character value triggers the fiscal-year work. The delete and the
            ' preserve run before any insert and in the same transaction, so a later failure
            ' brings the previously saved data back.
            If fiscalYear.Length = 4 Then
                'The current fiscal year data will be deleted
                spName = "uspDeleteSavedVendorHRFY"

                ' The command is bound to DBHelper.Transaction because SqlClient refuses to run a
                ' command on a connection with a pending local transaction unless the command's
                ' Transaction is set.
                command = New SqlCommand(spName, DBHelper.DatabaseConnection)
                command.Transaction = DBHelper.Transaction
                command.CommandType = CommandType.StoredProcedure
                command.Parameters.Add("@FiscalYear", SqlDbType.Char, 4).Value = fiscalYear
                command.ExecuteNonQuery()

                'The current fiscal year criteria are preserved
                spName = "uspPreserveHighRiskFiscalYearCriteria"

                command = New SqlCommand(spName, DBHelper.DatabaseConnection)
                command.Transaction = DBHelper.Transaction
                command.CommandType = CommandType.StoredProcedure
                command.Parameters.Add("@FiscalYear", SqlDbType.Char, 4).Value = fiscalYear
                command.ExecuteNonQuery()
            End If

            ' Rows are processed in table order, and a new parent record is created each time
            ' VendorID differs from the previous row. Rows for one vendor must therefore be
            ' contiguous, or that vendor gets several parent records with partial sums.
            Dim table As dsHighRiskAnalysisResults.HighRiskAnalysisResultsDetailsDataTable = ds.HighRiskAnalysisResultsDetails
            ' vendorHighRiskScore holds the identity of the current parent row returned by
            ' CreateHighRiskAnalysisResultsRecord. vendorHighRiskScore4FY accumulates the
            ' RiskScore of that parent's detail rows.
            vendorHighRiskScore = 0
            vendorID = String.Empty
            vendorHighRiskScore4FY = 0

            For Each vendorRow In table
                If vendorRow.VendorID <> vendorID Then
                    ' The finished vendor's sum is written before the next parent is created. The
                    ' zero check skips the first row, where no parent exists yet. For example,
                    ' vendor A rows with scores 2 and 3 followed by a vendor B row call
                    ' UpdateHighRiskScore(5, A's ID), then create B's parent and reset the sum to
                    ' 0.
                    If vendorHighRiskScore <> 0 Then
                        UpdateHighRiskScore(vendorHighRiskScore4FY, vendorHighRiskScore)
                    End If
                    vendorHighRiskScore = CreateHighRiskAnalysisResultsRecord(vendorRow.VendorID, analysisDate, vendorAnalysisDate, endDate, vendorTipAnalysis, fiscalYear)
                    vendorID = vendorRow.VendorID
                    vendorHighRiskScore4FY = 0
                End If
                ' Each detail row is given its parent's identity so the insert below carries the
                ' key. After AcceptChanges, the returned dataset keeps these IDs.
                vendorRow.HighRiskAnalysisResultsID = vendorHighRiskScore
                ' Setting Length to 0 empties the builders so they can be reused for each row.
                strInsert.Length = 0
                strValues.Length = 0

                ' A fresh command per detail row restarts parameter numbering at @p0, because
                ' AddValueParameter derives each name from Parameters.Count.
                command = New SqlCommand()
                command.Connection = DBHelper.DatabaseConnection
                command.Transaction = DBHelper.Transaction

                strInsert.Append("INSERT INTO HighRiskAnalysisResultsDetails (")
                strValues.Append("VALUES (")

                ' The column list comes from the typed table itself, so every column except
                ' VendorID and the details ID becomes an INSERT column. The dataset's column names
                ' must match the database table.
                For Each column In table.Columns
                    If column.ColumnName = table.VendorIDColumn.ColumnName Then
                        Continue For
                    End If
                    If column.ColumnName = table.HighRiskAnalysisResultsDetailsIDColumn.ColumnName Then
                        Continue For
                    End If
                    ' Null and empty-string values are written as a literal NULL with no
                    ' parameter, and their column is still listed.
                    If (IsDBNull(vendorRow(column)) OrElse String.IsNullOrEmpty(CStr(vendorRow(column)))) Then
                        strInsert.Append(column.ColumnName + ",")
                        strValues.Append("NULL,")
                        Continue For
                    End If
                    vendorColumnValue = CStr(vendorRow(column))

                    Select Case column.ColumnName
                        Case table.HighRiskAnalysisResultsDetailsIDColumn.ColumnName
                        ' The two flag columns are stored as "Y" or "N". CBool accepts the
                        ' "True"/"False" text that CStr produced from a Boolean.
                        Case table.AutoAssignColumn.ColumnName, table.IncludeColumn.ColumnName
                            strInsert.Append(column.ColumnName + ",")
                            If CBool(vendorColumnValue) Then
                                strValues.Append(AddValueParameter(command, "Y") + ",")
                            Else
                                strValues.Append(AddValueParameter(command, "N") + ",")
                            End If
                        ' These key and numeric columns are passed as their original typed values
                        ' so the parameter keeps a numeric type. All other columns are passed as
                        ' the string form from CStr.
                        Case table.HighRiskAnalysisResultsIDColumn.ColumnName, table.ValueColumn.ColumnName, table.FactorColumn.ColumnName, table.RiskScoreColumn.ColumnName, table.HighRiskCriteriaIDColumn.ColumnName
                            strInsert.Append(column.ColumnName + ",")
                            strValues.Append(AddValueParameter(command, vendorRow(column)) + ",")
                        Case Else
                            strInsert.Append(column.ColumnName + ",")
                            strValues.Append(AddValueParameter(command, vendorColumnValue) + ",")
                    End Select
                Next

                ' The audit columns close the lists, which absorbs the trailing comma left by the
                ' loop. With columns X and Y, the text becomes "INSERT INTO
                ' HighRiskAnalysisResultsDetails
                ' (X,Y,CreateUserID,CreateDtTm,ModifyUserID,ModifyDtTm) VALUES
                ' (@p0,@p1,@p2,GETDATE(),@p3,GETDATE());".
                strInsert.Append("CreateUserID,CreateDtTm,ModifyUserID,ModifyDtTm) ")
                strValues.Append(AddValueParameter(command, DBHelper.User) + ",GETDATE()," + AddValueParameter(command, DBHelper.User) + ",GETDATE());")
                command.CommandText = strInsert.ToString() + strValues.ToString()
                command.ExecuteScalar()
                ' The typed RiskScore accessor is added after the insert succeeds, so the sum
                ' reflects only rows that were written.
                vendorHighRiskScore4FY = vendorHighRiskScore4FY + vendorRow.RiskScore
            Next
            ' The last vendor's sum is written after the loop because no vendor change follows it.
            ' With no detail rows, this runs with a sum of 0 and a parent key of 0.
            UpdateHighRiskScore(vendorHighRiskScore4FY, vendorHighRiskScore)
            'Commit Transaction
            DBHelper.CommitTrans()
            ' AcceptChanges runs only after the commit, marking the rows unchanged in the dataset
            ' handed back to the caller.
            ds.AcceptChanges()
        Catch exc
            DBHelper.RollbackTrans()
            ' The connection is closed after the rollback so the failed transaction leaves no open
            ' connection behind before the exception is rethrown.
            DBHelper.DatabaseConnection.Close()
            Throw exc
        End Try
        Return ds
    End Function

    ''' <summary>
    ''' Inserts one parent row with HighRiskScore set to 0 as a placeholder and returns its new
    ''' identity from SCOPE_IDENTITY, converted to Decimal. UpdateHighRiskScore later overwrites the
    ''' score with the summed detail scores.
    ''' </summary>
    Private Function CreateHighRiskAnalysisResultsRecord(ByVal vendorID As String, ByVal analysisDate As Date, _
                                                ByVal startDate As Date, ByVal endDate As Date, _
                                                ByVal tipAnalysis As String, ByVal fiscalYear As String) As Decimal
        Dim sqlCommandHeader As New System.Text.StringBuilder()
        Dim sqlValues As New System.Text.StringBuilder()
        sqlCommandHeader.Append("INSERT INTO HighRiskAnalysisResults (VendorID, AnalysisDate, StartDate, EndDate, HighRiskScore, TipAnalysis, FiscalYear, ")
        sqlCommandHeader.Append("CreateUserID, CreateDtTm, ModifyUserID, ModifyDtTm) ")

        ' Only exactly "Y" is stored as 'Y'. Everything else, including the "N" fallback from the
        ' caller, becomes SQL NULL.
        If tipAnalysis = "Y" Then
            tipAnalysis = "'Y'"
        Else
            tipAnalysis = "NULL"
        End If

        ' The same four-character rule as the caller applies. Embedded quotes are doubled so the
        ' value forms a valid SQL literal, and any other length becomes NULL.
        If fiscalYear.Length = 4 Then
            fiscalYear = "'" + Replace(fiscalYear, "'", "''") + "'"
        Else
            fiscalYear = "NULL"
        End If

        ' The dates are written as quoted text in String.Format's current-culture form, so SQL
        ' Server must be able to parse that form. The vendor ID has its quotes doubled before it
        ' is embedded.
        sqlValues.Append(String.Format("VALUES ('{0}', '{1}', '{2}', '{3}', 0, {4}, {5},", _
                                         Replace(vendorID, "'", "''"), analysisDate, startDate, endDate, tipAnalysis, fiscalYear))
        ' SCOPE_IDENTITY returns the identity produced by the INSERT in this same batch.
        ' DBHelper.ExecuteScalar returns it as an object, and CDec converts it.
        sqlValues.Append("'" + Replace(DBHelper.User, "'", "''") + "',GETDATE(),'" + Replace(DBHelper.User, "'", "''") + "',GETDATE()); select SCOPE_IDENTITY();")
        Return CDec(DBHelper.ExecuteScalar(sqlCommandHeader.ToString() + sqlValues.ToString()))
    End Function

    Private Shared Function AddValueParameter(ByVal command As SqlCommand, ByVal value As Object) As String
        Dim name As String = "@p" & command.Parameters.Count.ToString()
        command.Parameters.AddWithValue(name, If(value Is Nothing, DBNull.Value, value))
        Return name
    End Function

    ''' <summary>
    ''' Receives the summed detail score and the parent's identity. Both are formatted into the
    ''' statement by String.Format.
    ''' </summary>
    Private Sub UpdateHighRiskScore(ByVal vendorHighRiskScore As Decimal, ByVal parentKey As Decimal)
        Dim query As String = "UPDATE HighRiskAnalysisResults SET HighRiskScore = {0} WHERE HighRiskAnalysisResultsID = {1}"
        DBHelper.ExecuteNonQuery(String.Format(query, vendorHighRiskScore, parentKey))
    End Sub


#End Region


#Region "Vendor Geographical Area Custom UI"

    ''' <summary>
    ''' Fills CustomAreas from a stored procedure. In the Finally block the shared connection is
    ''' closed if Fill left it open, and the command and adapter are disposed.
    ''' </summary>
    Public Function GetVendorGeographicalAreas() As dsVendorGeographicalAreas

        Dim ds As dsVendorGeographicalAreas = New dsVendorGeographicalAreas()
        Dim da As New SqlDataAdapter()
        Dim command As SqlCommand = Nothing

        Try
            Try

                command = New SqlCommand("uspVendorGeographicalAreas_SELECT", _
                                            DBHelper.DatabaseConnection)
                command.CommandType = CommandType.StoredProcedure

                With da
                    .SelectCommand = command
                    .Fill(ds.CustomAreas)
                End With


            Catch ex As Exception
                Throw ex
            End Try

        Finally

            If Not (DBHelper.DatabaseConnection Is Nothing) Then
                If (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If

            If Not (command Is Nothing) Then
                command.Dispose()
            End If

            da.Dispose()

        End Try

        Return ds


    End Function
    ''' <summary>
    ''' Applies each CustomAreas row according to its Flag in one transaction: "D" deletes, "I"
    ''' inserts and "U" updates. Rows with any other flag are ignored. After the commit, the area
    ''' list is reloaded into a new dataset, and that dataset is returned instead of the input.
    ''' </summary>
    Public Function SaveVendorGeographicalAreas(ByVal dsVGA As dsVendorGeographicalAreas) As dsVendorGeographicalAreas

        Dim da As New SqlDataAdapter()
        Dim command As SqlCommand = Nothing

        Dim ds As dsVendorGeographicalAreas = New dsVendorGeographicalAreas()


        Try
            DBHelper.BeginTrans()

            For Each row As dsVendorGeographicalAreas.CustomAreasRow In dsVGA.CustomAreas
                Select Case row.Flag
                    Case "D"
                        command = New SqlCommand("uspVendorGeographicalAreas_DELETE", _
                               DBHelper.DatabaseConnection)
                        command.CommandType = CommandType.StoredProcedure
                        command.Transaction = DBHelper.Transaction
                        ' The delete needs only the area ID. Insert and update also send the name,
                        ' description, active flag and DBHelper.User.
                        command.Parameters.Add("@AREAID", SqlDbType.Int, 6).Value = row.AREAID
                        command.ExecuteNonQuery()

                    Case "I"
                        command = New SqlCommand("uspVendorGeographicalAreas_INSERT", _
                                 DBHelper.DatabaseConnection)
                        command.CommandType = CommandType.StoredProcedure
                        command.Transaction = DBHelper.Transaction
                        command.Parameters.Add("@NAME", SqlDbType.VarChar, 50).Value = row.NAME
                        command.Parameters.Add("@DESCRIPTION", SqlDbType.VarChar, 50).Value = row.DESCRIPTION
                        command.Parameters.Add("@ACTIVE", SqlDbType.Char, 1).Value = row.ACTIVE
                        command.Parameters.Add("@DBUSER", SqlDbType.VarChar, 20).Value = DBHelper.User

                        command.ExecuteNonQuery()

                    Case "U"
                        command = New SqlCommand("uspVendorGeographicalAreas_UPDATE", _
                                 DBHelper.DatabaseConnection)
                        command.CommandType = CommandType.StoredProcedure
                        command.Transaction = DBHelper.Transaction
                        command.Parameters.Add("@AREAID", SqlDbType.Int, 6).Value = row.AREAID
                        command.Parameters.Add("@NAME", SqlDbType.VarChar, 50).Value = row.NAME
                        command.Parameters.Add("@DESCRIPTION", SqlDbType.VarChar, 50).Value = row.DESCRIPTION
                        command.Parameters.Add("@ACTIVE", SqlDbType.Char, 1).Value = row.ACTIVE
                        command.Parameters.Add("@DBUSER", SqlDbType.VarChar, 20).Value = DBHelper.User
                        command.ExecuteNonQuery()

                End Select

            Next

            ' The commit comes before the reload, so the SELECT reads the committed rows and runs
            ' without the transaction.
            DBHelper.CommitTrans()


            command = New SqlCommand("uspVendorGeographicalAreas_SELECT", _
                                       DBHelper.DatabaseConnection)
            command.CommandType = CommandType.StoredProcedure

            With da
                .SelectCommand = command
                .Fill(ds.CustomAreas)
            End With

        Catch ex As Exception
            DBHelper.RollbackTrans()
            Throw ex
        Finally

            If Not (DBHelper.DatabaseConnection Is Nothing) Then
                If (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If

            If Not (command Is Nothing) Then
                command.Dispose()
            End If

            da.Dispose()
        End Try
        Return ds

    End Function
    ''' <summary>
    ''' Fills Vendors from a stored procedure, passing excludingAreaId unchanged. When the caller
    ''' omits it, -1 is sent.
    ''' </summary>
    Public Function GetAllVendorsWithAreas(Optional ByVal excludingAreaId As Integer = -1) As dsVendorGeographicalAreas

        Dim ds As dsVendorGeographicalAreas = New dsVendorGeographicalAreas()
        Dim da As New SqlDataAdapter()
        Dim command As SqlCommand = Nothing

        Try
            Try

                command = New SqlCommand("uspVendorsAllWithAreas_SELECT", _
                                            DBHelper.DatabaseConnection)
                command.CommandType = CommandType.StoredProcedure
                command.Parameters.Add("@EXCLUDING_AREAID", SqlDbType.Int, 6).Value = excludingAreaId

                With da
                    .SelectCommand = command
                    .Fill(ds.Vendors)
                End With


            Catch ex As Exception
                Throw ex
            End Try

        Finally

            If Not (DBHelper.DatabaseConnection Is Nothing) Then
                If (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If

            If Not (command Is Nothing) Then
                command.Dispose()
            End If

            da.Dispose()

        End Try

        Return ds


    End Function

    ''' <summary>
    ''' Fills Vendors with the rows the stored procedure returns for the given area ID, using the
    ''' same clean-up pattern as the other loaders.
    ''' </summary>
    Public Function GetSelectedVendorWithArea(ByVal areaId As Integer) As dsVendorGeographicalAreas

        Dim ds As dsVendorGeographicalAreas = New dsVendorGeographicalAreas()
        Dim da As New SqlDataAdapter()
        Dim command As SqlCommand = Nothing

        Try
            Try

                command = New SqlCommand("uspVendorSelectedWithArea_SELECT", _
                                            DBHelper.DatabaseConnection)
                command.CommandType = CommandType.StoredProcedure
                command.Parameters.Add("@AREAID", SqlDbType.Int, 6).Value = areaId

                With da
                    .SelectCommand = command
                    .Fill(ds.Vendors)
                End With


            Catch ex As Exception
                Throw ex
            End Try

        Finally

            If Not (DBHelper.DatabaseConnection Is Nothing) Then
                If (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If

            If Not (command Is Nothing) Then
                command.Dispose()
            End If

            da.Dispose()

        End Try

        Return ds


    End Function
    ''' <summary>
    ''' Only rows flagged "U" are sent, each assigning a vendor to an area within one transaction.
    ''' The input dataset is returned as it is, without AcceptChanges.
    ''' </summary>
    Public Function SaveVendorsWithAreas(ByVal dsVGA As dsVendorGeographicalAreas) As dsVendorGeographicalAreas
        Dim command As SqlCommand = Nothing
        Try
            DBHelper.BeginTrans()

            For Each row As dsVendorGeographicalAreas.VendorsRow In dsVGA.Vendors
                Select Case row.Flag
                    Case "U"

                        command = New SqlCommand("uspVendorsWithAreas_UPDATE", _
                                 DBHelper.DatabaseConnection)
                        command.CommandType = CommandType.StoredProcedure
                        command.Transaction = DBHelper.Transaction
                        command.Parameters.Add("@VENDORID", SqlDbType.VarChar, 6).Value = row.VENDORID
                        command.Parameters.Add("@AREAID", SqlDbType.Int, 6).Value = row.AREAID
                        command.Parameters.Add("@DBUSER", SqlDbType.VarChar, 20).Value = DBHelper.User
                        command.ExecuteNonQuery()

                End Select

            Next

            DBHelper.CommitTrans()

        Catch ex As Exception
            DBHelper.RollbackTrans()
            Throw ex
        Finally

            If Not (DBHelper.DatabaseConnection Is Nothing) Then
                If (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If

            If Not (command Is Nothing) Then
                command.Dispose()
            End If
        End Try
        Return dsVGA

    End Function

#End Region

#Region " UPCs With DistributionID "
    ''' <summary>
    ''' Loads EbtAuthorizedUpc rows whose DISTRIBUTIONITEMID is not null into a UPCs collection. The
    ''' connection is closed only when no transaction is open, so a caller's transaction can keep
    ''' using it.
    ''' </summary>
    Public Function GetAllUPCsWithADistributionID() As UPCs
        Dim upcs As New UPCs()
        Try
            Load(DBHelper, "select * from EbtAuthorizedUpc where not DISTRIBUTIONITEMID is null", upcs)
        Finally
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
        Return upcs
    End Function
#End Region


#Region "Vendor Monitoring Schedule"

    ''' <summary>
    ''' Fills the Vendors table of a dsMonitoringVisit from a stored procedure and closes the
    ''' connection afterwards.
    ''' </summary>
    Public Function GetVendorsForMonitoring() As dsMonitoringVisit

        Dim ds As dsMonitoringVisit = New dsMonitoringVisit()
        Dim da As New SqlDataAdapter()
        Dim command As SqlCommand = Nothing

        Try
            Try

                command = New SqlCommand("uspVendorsForMonitoring_SELECT", _
                                            DBHelper.DatabaseConnection)
                command.CommandType = CommandType.StoredProcedure

                With da
                    .SelectCommand = command
                    .Fill(ds.Vendors)
                End With


            Catch ex As Exception
                Throw ex
            End Try

        Finally

            If Not (DBHelper.DatabaseConnection Is Nothing) Then
                If (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If

            If Not (command Is Nothing) Then
                command.Dispose()
            End If

            da.Dispose()

        End Try

        Return ds


    End Function

    ''' <summary>
    ''' Runs the monitor-resources procedure and passes it the DataSetName and table name of a
    ''' temporary dsMONITORINGRESOURCE. The Using block disposes that instance once the two strings
    ''' have been copied into parameters. The raw result is reshaped by DBUtil.TransformDataSet
    ''' before it is returned.
    ''' </summary>
    Public Function GetVendorMonitoringResources() As DataSet

        Dim ds As DataSet = Nothing
        Dim command As SqlCommand = Nothing

        Try

            command = New SqlClient.SqlCommand("dbo.uspSecurityGetMonitorResources", DBHelper.DatabaseConnection)
            command.CommandType = CommandType.StoredProcedure

            ' The bit parameter is sent as 1 on every call.
            command.Parameters.Add("@pLoadSavedResources", SqlDbType.Bit).Value = 1

            Using rowSet As New dsMONITORINGRESOURCE()
                command.Parameters.Add("@pDataSetName", SqlDbType.VarChar).Value = rowSet.DataSetName
                command.Parameters.Add("@pTableNames", SqlDbType.VarChar).Value = rowSet.MonitorResource.TableName
            End Using

            ds = DBUtil.TransformDataSet(DBUtil.ExecuteDataSet(command, DBHelper.DatabaseConnection), 0, True)

        Catch ex As Exception
            Throw ex
        Finally

            If Not (DBHelper.DatabaseConnection Is Nothing) Then
                If (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If

            If Not (command Is Nothing) Then
                command.Dispose()
                command = Nothing
            End If

        End Try

        Return ds


    End Function

#Region "Vendor Monitoring Visit Schedule - DeleteScheduledMonitoringVisits, SaveScheduledMonitoringVisits"

    ''' <summary>
    ''' The command is built without a connection, which DBUtil.ExecuteNonQuery is given separately.
    ''' An omitted optional argument is not added at all, leaving that procedure parameter to its
    ''' default.
    ''' </summary>
    Public Sub DeleteScheduledMonitoringVisits(Optional ByVal pMonitoringVisitScheduleIDs As String = Nothing, Optional ByVal pModifyUserId As String = Nothing)

        Dim command As SqlCommand = Nothing

        Try

            command = New SqlClient.SqlCommand("dbo.uspVendorDeleteScheduledMonitoringVisits")
            command.CommandType = CommandType.StoredProcedure

            If Not pMonitoringVisitScheduleIDs Is Nothing Then _
                    command.Parameters.Add("@pMonitoringVisitScheduleIDs", SqlDbType.VarChar).Value = pMonitoringVisitScheduleIDs

            If Not pModifyUserId Is Nothing Then _
                    command.Parameters.Add("@pModifyUserId", SqlDbType.VarChar).Value = pModifyUserId

            ' If the caller has already begun a transaction, the delete joins it and leaves the
            ' commit to the caller. Otherwise BeginTrans returns a new transaction, which is
            ' committed right after the call.
            If DBHelper.inTransaction Then
                command.Transaction = DBHelper.Transaction
                DBUtil.ExecuteNonQuery(command, DBHelper.DatabaseConnection)
                'No commit as in transaction
            Else
                command.Transaction = DBHelper.BeginTrans()
                DBUtil.ExecuteNonQuery(command, DBHelper.DatabaseConnection)
                ' Auto Commit & Clean-up because Not driven by a prior DBHelper.BeginTrans() call
                DBHelper.CommitTrans()
            End If

        Catch ex As Exception

            ' RollbackTrans runs on any failure, including when the transaction belongs to the
            ' caller. A caller that catches this exception therefore no longer has that work
            ' pending.
            DBHelper.RollbackTrans()
            Throw ex

        Finally

            ' The connection is closed only when DBHelper reports no open transaction, so an outer
            ' transaction keeps its connection for later commands.
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If

            If Not (command Is Nothing) Then
                command.Dispose()
                command = Nothing
            End If

        End Try

    End Sub

    ''' <summary>
    ''' Sends the XML along with a row pattern "/" + DataSetName + "/" + table name taken from a
    ''' temporary dsMonitoringVisit. If those names were dsMonitoringVisit and
    ''' MONITORINGVISITSCHEDULE, the pattern would be "/dsMonitoringVisit/MONITORINGVISITSCHEDULE".
    ''' The procedure's result set is reshaped by DBUtil.TransformDataSet and returned.
    ''' </summary>
    Public Function SaveScheduledMonitoringVisits(Optional ByVal pXml As String = Nothing, Optional ByVal pModifyUserId As String = Nothing) As DataSet

        Dim command As SqlCommand = Nothing

        Try

            command = New SqlClient.SqlCommand("dbo.uspVendorSaveScheduledMonitoringVisits")
            command.CommandType = CommandType.StoredProcedure

            If Not pXml Is Nothing Then _
                    command.Parameters.Add("@pXml", SqlDbType.VarChar).Value = pXml

            Using rowSet As New dsMonitoringVisit
                command.Parameters.Add("@pRowPattern", SqlDbType.VarChar).Value = "/" & rowSet.DataSetName & "/" & rowSet.MONITORINGVISITSCHEDULE.TableName
                command.Parameters.Add("@pDatasetName", SqlDbType.VarChar).Value = rowSet.DataSetName
                command.Parameters.Add("@pTableNames", SqlDbType.VarChar).Value = rowSet.MONITORINGVISITSCHEDULE.TableName
            End Using

            If Not pModifyUserId Is Nothing Then _
                    command.Parameters.Add("@pModifyUserId", SqlDbType.VarChar).Value = pModifyUserId

            If DBHelper.inTransaction Then

                command.Transaction = DBHelper.Transaction
                ' The result is assigned to the function name, which serves as the return value
                ' because the method has no Return statement.
                SaveScheduledMonitoringVisits = DBUtil.TransformDataSet(DBUtil.ExecuteDataSet(command, DBHelper.DatabaseConnection), 0, True)
                ' No commit as in transaction

            Else

                ' With no outer transaction, the save runs in one it begins itself and commits
                ' straight after the result is read, the same way DeleteScheduledMonitoringVisits
                ' does.
                command.Transaction = DBHelper.BeginTrans()
                SaveScheduledMonitoringVisits = DBUtil.TransformDataSet(DBUtil.ExecuteDataSet(command, DBHelper.DatabaseConnection), 0, True)
                ' Auto Commit & Clean-up because Not driven by a prior DBHelper.BeginTrans() call
                DBHelper.CommitTrans()

            End If

        Catch ex As Exception

            DBHelper.RollbackTrans()
            Throw ex

        Finally

            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If

            If Not (command Is Nothing) Then
                command.Dispose()
                command = Nothing
            End If

        End Try
    End Function

#End Region

#End Region


End Class
