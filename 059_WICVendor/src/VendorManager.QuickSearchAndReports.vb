' Wraps vendor-related database work: quick search, event reassignment, fiscal years, monitoring
' resources, vendor and peer-group reports, and logo storage. Most methods build a
' stored-procedure SqlCommand, add only the parameters the caller actually supplied, and run it
' through Wic.Common.DBUtil on DBHelper's shared connection. DBHelper holds the state every method
' depends on: when a transaction is already open, commands enlist in it and the connection stays
' open, while write methods called outside a transaction begin, run and commit their own. Each
' stored-procedure method closes the connection in its Finally block only when no transaction
' remains open. GetFITypesByPeerGroup and GetVendorFiscalYears instead build SQL text and load it
' through DBHelper and modDBHelper.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.SqlTypes

Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Security
Imports WIC.Common

Partial Public Class VendorManager
    Inherits BusinessManagerBase

    ''' <summary>
    ''' Runs dbo.uspVendorQuickSearch and returns its DataSet without any further transformation. A
    ''' null or empty ID or stamp number is left off the command rather than sent as an empty
    ''' string. If both are empty, the procedure is called with no parameters at all.
    ''' </summary>
    Public Function VendorQuickSearch(ByVal sVendorID As String, ByVal sVendorStampNumber As String) As DataSet

        Dim oCmd As SqlClient.SqlCommand = Nothing

        Try

            oCmd = New SqlClient.SqlCommand("dbo.uspVendorQuickSearch")

            oCmd.CommandType = CommandType.StoredProcedure

            If sVendorID IsNot Nothing AndAlso sVendorID.Length > 0 Then
                oCmd.Parameters.Add("@VendorID", SqlDbType.VarChar).Value = sVendorID
            End If

            If sVendorStampNumber IsNot Nothing AndAlso sVendorStampNumber.Length > 0 Then
                oCmd.Parameters.Add("@VendorStampNumber", SqlDbType.VarChar).Value = sVendorStampNumber
            End If
            ' Both branches make the same call. The only difference is that the command is
            ' enlisted in the open DBHelper transaction. SqlClient refuses to execute a command on
            ' a connection with a pending local transaction unless the command's Transaction is
            ' set.
            If DBHelper.inTransaction Then
                oCmd.Transaction = DBHelper.Transaction
                Return Wic.Common.DBUtil.ExecuteDataSet(oCmd, DBHelper.DatabaseConnection)
            Else
                Return Wic.Common.DBUtil.ExecuteDataSet(oCmd, DBHelper.DatabaseConnection)
            End If

        Catch oEx As Exception

            ' A failed read inside a caller's transaction rolls that whole transaction back before
            ' rethrowing, so the caller's earlier writes are undone as well.
            If DBHelper.inTransaction Then
                DBHelper.RollbackTrans()
            End If

            Throw oEx

        Finally

            ' Inside a transaction the connection must stay open for the commands that follow, so
            ' it is closed only when DBHelper reports no open transaction.
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If

            ' Clean up oCmd, if created
            If oCmd IsNot Nothing Then
                oCmd.Dispose()
                oCmd = Nothing
            End If

        End Try

    End Function

    ''' <summary>
    ''' Runs dbo.uspVendorEventReassign as a write. Null or empty string arguments are omitted, but
    ''' both Boolean flags are always sent. An omitted Boolean optional defaults to Nothing, which
    ''' is False, so a flag the caller leaves out still goes to the procedure as 0.
    ''' </summary>
    Public Sub VendorEventReassign(Optional ByVal pOldEventID As String = Nothing, Optional ByVal pOldFollowupID As String = Nothing, Optional ByVal pNewVendorID As String = Nothing, Optional ByVal pNewParentID As String = Nothing, Optional ByVal pNewParentIsEvent As Boolean = Nothing, Optional ByVal pNewParentIsFollowup As Boolean = Nothing, Optional ByVal pModifyUserId As String = Nothing)

        Dim oCmd As SqlClient.SqlCommand = Nothing

        Try

            oCmd = New SqlClient.SqlCommand("dbo.uspVendorEventReassign")

            oCmd.CommandType = CommandType.StoredProcedure

            If pOldEventID IsNot Nothing AndAlso pOldEventID.Length > 0 Then
                oCmd.Parameters.Add("@pOldEventID", SqlDbType.VarChar).Value = pOldEventID
            End If

            If pOldFollowupID IsNot Nothing AndAlso pOldFollowupID.Length > 0 Then
                oCmd.Parameters.Add("@pOldFollowupID", SqlDbType.VarChar).Value = pOldFollowupID
            End If

            If pNewVendorID IsNot Nothing AndAlso pNewVendorID.Length > 0 Then
                oCmd.Parameters.Add("@pNewVendorID", SqlDbType.VarChar).Value = pNewVendorID
            End If

            If pNewParentID IsNot Nothing AndAlso pNewParentID.Length > 0 Then
                oCmd.Parameters.Add("@pNewParentID", SqlDbType.VarChar).Value = pNewParentID
            End If

            ' VB's True is -1, so True And 1 gives 1 and False And 1 gives 0. CByte then yields
            ' the 1 or 0 that the bit parameter expects.
            oCmd.Parameters.Add("@pNewParentIsEvent", SqlDbType.Bit).Value = CByte(pNewParentIsEvent And 1)

            oCmd.Parameters.Add("@pNewParentIsFollowup", SqlDbType.Bit).Value = CByte(pNewParentIsFollowup And 1)

            If pModifyUserId IsNot Nothing AndAlso pModifyUserId.Length > 0 Then
                oCmd.Parameters.Add("@pModifyUserId", SqlDbType.VarChar).Value = pModifyUserId
            End If

            ' Inside a caller's transaction the command joins it and the commit is left to the
            ' caller. Otherwise this method begins, runs and commits its own transaction, so the
            ' single call is atomic.
            If DBHelper.inTransaction Then

                oCmd.Transaction = DBHelper.Transaction

                Wic.Common.DBUtil.ExecuteNonQuery(oCmd, DBHelper.DatabaseConnection)

            Else

                ' BeginTrans supplies the transaction the command runs under. If ExecuteNonQuery
                ' throws, CommitTrans is skipped and the Catch rolls back when DBHelper reports
                ' the transaction as open.
                oCmd.Transaction = DBHelper.BeginTrans

                Wic.Common.DBUtil.ExecuteNonQuery(oCmd, DBHelper.DatabaseConnection)

                DBHelper.CommitTrans()

            End If

        Catch oEx As Exception

            If DBHelper.inTransaction Then
                DBHelper.RollbackTrans()
            End If

            Throw oEx

        Finally

            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If

            ' Clean up oCmd, if created
            If oCmd IsNot Nothing Then
                oCmd.Dispose()
                oCmd = Nothing
            End If

        End Try

    End Sub    ' VendorEventReassign

    ''' <summary>
    ''' Runs GetFITypesByPeerGroup as a text batch and loads the rows into a new typed
    ''' dsFITypesByPeerGroup. Both dates are written with the invariant culture as a date followed
    ''' by a literal T00:00:00. Any time of day is therefore dropped, and the machine's regional
    ''' settings cannot change the string.
    ''' </summary>
    Public Function GetFITypesByPeerGroup(ByVal ReportTypeID As Int32, ByVal FromDate As DateTime, ByVal ToDate As DateTime) As WIC.Vendor.dsFITypesByPeerGroup

        Dim fitypes As New WIC.Vendor.dsFITypesByPeerGroup

        Try

            Dim result As New DataSet
            ' ReportTypeID is concatenated as its decimal digits, and each date is wrapped in
            ' single quotes inside the batch text.
            result = DBHelper.ExecuteDataSet("exec GetFITypesByPeerGroup " & ReportTypeID & ", '" & FromDate.ToString("yyyy-MM-dd'T00:00:00'", System.Globalization.CultureInfo.InvariantCulture) & "', '" & ToDate.ToString("yyyy-MM-dd'T00:00:00'", System.Globalization.CultureInfo.InvariantCulture) & "';")

            ' Aligns the result with the typed dataset by position. For each typed table i, an
            ' empty copy of it is added if the result has fewer than i + 1 tables, and result
            ' table i is renamed to the typed name. Example: three typed tables and two returned
            ' tables means a third empty table is added and all three are renamed, so Merge maps
            ' each one by name.
            For i As Int32 = 0 To fitypes.Tables.Count - 1
                If Not result.Tables.Count >= i + 1 Then result.Tables.Add(fitypes.Tables(i).Copy)
                result.Tables(i).TableName = fitypes.Tables(i).TableName
            Next

            ' Result tables beyond the typed count keep their own names. Merge's default
            ' MissingSchemaAction.Add then adds them to fitypes as extra tables.
            fitypes.Merge(result)
            ' Marks every merged row Unchanged, whatever row state it arrived with, so the
            ' returned dataset carries no pending inserts.
            fitypes.AcceptChanges()

        Catch ex As Exception

            ' Only the failure path closes the connection here. On success the connection is left
            ' in whatever state DBHelper.ExecuteDataSet left it.
            DBHelper.DatabaseConnection.Close()
            Throw ex

        End Try

        Return fitypes

    End Function ' GetFITypesByPeerGroup

    ''' <summary>
    ''' Builds a query that lists the distinct fiscal years in REDEMPTIONHISTORY for one vendor and
    ''' loads them into a FiscalYears list through modDBHelper.Load. Single quotes in the vendor ID
    ''' are doubled before it is placed inside the SQL literal. Example: ab'c becomes 'ab''c'.
    ''' </summary>
    Public Function GetVendorFiscalYears(ByVal vendorId As String) As FiscalYears
        Dim fyList As New FiscalYears
        Try
            Dim query As String = ""
            query &= "SELECT" & vbTab & "   DISTINCT" & vbCrLf
            query &= vbTab & vbTab & "   VendorID," & vbCrLf
            ' The first four characters of MonthOfRedemption are taken as the year and the last
            ' two as the month, and months 10 to 12 count toward the next year. Example: 202310
            ' gives RIGHT = 10, which is at least 10, so the year is 2023 + 1 = 2024; 202309 stays
            ' 2023.
            query &= "           CASE WHEN RIGHT(MonthOfRedemption, 2) >= 10 THEN LEFT(MonthOfRedemption, 4) + 1 " & vbCrLf
            query &= vbTab & vbTab & vbTab & vbTab & "ELSE LEFT(MonthOfRedemption, 4)" & vbCrLf
            query &= "            END" & vbTab & "Year " & vbCrLf
            query &= " FROM REDEMPTIONHISTORY " & vbCrLf
            query &= "WHERE VendorID" & vbTab & "= '" & Replace(vendorId, "'", "''") & "'" & vbCrLf
            ' DISTINCT collapses all the months of a fiscal year into one row per vendor and year.
            ' Ordering by the Year alias puts the newest year first.
            query &= " ORDER BY VendorID, Year Desc" & vbCrLf

            modDBHelper.Load(DBHelper, query, fyList)
            Return fyList
        Catch ex As Exception
            Throw ex
        Finally
            ' The Return expression is evaluated before this Finally runs, so the caller still
            ' receives the loaded list; only the local reference is cleared.
            fyList = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Runs dbo.uspSecurityGetMonitorResources. The flags are typed Object so that an argument that
    ''' is not supplied (Nothing, or any non-Boolean value) can be told apart from False. Every
    ''' Boolean flag adds its bit parameter, and the first two also append their typed table name
    ''' plus a comma to table_names. This happens even when the flag is False, because only the type
    ''' is tested. Example: both given yields "&lt;UserProfile name&gt;,&lt;MonitorResource
    ''' name&gt;," with a trailing comma.
    ''' </summary>
    Public Function GetMonitorResources(Optional ByVal pLoadUnassignedStaff As Object = Nothing, Optional ByVal pLoadSavedResources As Object = Nothing, Optional ByVal pUseSingleTableView As Object = Nothing) As DataSet

        Dim dsMonitorResource As dsMONITORINGRESOURCE = Nothing
        Dim oCmd As SqlClient.SqlCommand = Nothing
        Dim results As DataSet
        Dim table_names As String = String.Empty
        Dim bLoadSavedResources As Boolean = False
        Dim bLoadUnassignedStaff As Boolean = False

        Try

            dsMonitorResource = New dsMONITORINGRESOURCE()

            oCmd = New SqlClient.SqlCommand("dbo.uspSecurityGetMonitorResources")

            oCmd.CommandType = CommandType.StoredProcedure

            If TypeOf pLoadUnassignedStaff Is Boolean Then
                oCmd.Parameters.Add("@pLoadUnassignedStaff", SqlDbType.Bit).Value = CByte(pLoadUnassignedStaff And 1)
                bLoadUnassignedStaff = pLoadUnassignedStaff
                table_names += dsMonitorResource.UserProfile.TableName & ","
            End If

            If TypeOf pLoadSavedResources Is Boolean Then
                oCmd.Parameters.Add("@pLoadSavedResources", SqlDbType.Bit).Value = CByte(pLoadSavedResources And 1)
                bLoadSavedResources = pLoadSavedResources
                table_names += dsMonitorResource.MonitorResource.TableName & ","
            End If

            If TypeOf pUseSingleTableView Is Boolean Then
                oCmd.Parameters.Add("@pUseSingleTableView", SqlDbType.Bit).Value = CByte(pUseSingleTableView And 1)
            End If

            ' The typed dataset's name and the collected table names are sent so the procedure
            ' receives the names the caller's typed dsMONITORINGRESOURCE uses.
            oCmd.Parameters.Add("@pDatasetName", SqlDbType.VarChar).Value = dsMonitorResource.DataSetName

            ' table_names starts as String.Empty and is never Nothing. The length test therefore
            ' drops the parameter only when neither of the first two flags was a Boolean.
            If table_names IsNot Nothing AndAlso table_names.Length > 0 Then
                oCmd.Parameters.Add("@pTableNames", SqlDbType.VarChar).Value = table_names
            End If

            If DBHelper.inTransaction Then oCmd.Transaction = DBHelper.Transaction
            ' Only enlists in an existing transaction and never begins one, since this is a read.
            results = DBUtil.TransformDataSet(DBUtil.ExecuteDataSet(oCmd, DBHelper.DatabaseConnection), 0, True)

            Return results


        Catch oEx As Exception

            ' Unlike the other reads in this class, this Catch rethrows without rolling back,
            ' leaving a caller's transaction for the caller to handle.
            Throw oEx

        Finally

            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If

            ' Clean up oCmd, if created
            If oCmd IsNot Nothing Then
                oCmd.Dispose()
                oCmd = Nothing
            End If

        End Try

    End Function

    ''' <summary>
    ''' Runs dbo.uspSecuritySaveMonitorResources with an XML string and a row pattern that tells the
    ''' procedure where the rows sit in that XML. Outside a caller's transaction the write runs in
    ''' its own transaction. A null or empty pXml is omitted rather than sent.
    ''' </summary>
    Public Sub SaveMonitorResources(Optional ByVal pXml As String = Nothing, Optional ByVal pModifyUserId As String = Nothing)

        Dim oCmd As SqlClient.SqlCommand = Nothing

        Try

            oCmd = New SqlClient.SqlCommand("dbo.uspSecuritySaveMonitorResources")

            oCmd.CommandType = CommandType.StoredProcedure

            If pXml IsNot Nothing AndAlso pXml.Length > 0 Then
                oCmd.Parameters.Add("@pXml", SqlDbType.VarChar).Value = pXml
            End If

            ' A throwaway typed dataset supplies the names for the pattern
            ' "/<DataSetName>/<MonitorResource table name>". This is the root-then-row element
            ' layout that DataSet XML serialization writes. The string is built before the Using
            ' block disposes the dataset.
            Using monitor_resource As New dsMONITORINGRESOURCE
                oCmd.Parameters.Add("@pRowPattern", SqlDbType.VarChar).Value = "/" & monitor_resource.DataSetName & "/" & monitor_resource.MonitorResource.TableName
            End Using

            If pModifyUserId IsNot Nothing AndAlso pModifyUserId.Length > 0 Then
                oCmd.Parameters.Add("@pModifyUserId", SqlDbType.VarChar).Value = pModifyUserId
            End If


            If DBHelper.inTransaction Then

                oCmd.Transaction = DBHelper.Transaction

                Wic.Common.DBUtil.ExecuteNonQuery(oCmd, DBHelper.DatabaseConnection)

            Else

                oCmd.Transaction = DBHelper.BeginTrans

                Wic.Common.DBUtil.ExecuteNonQuery(oCmd, DBHelper.DatabaseConnection)

                DBHelper.CommitTrans()

            End If


        Catch oEx As Exception
            ' Any failure rolls back before rethrowing, whether the transaction was the caller's
            ' or was begun in this method.
            DBHelper.RollbackTrans()
            Throw oEx

        Finally

            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If

            ' Clean up oCmd, if created
            If oCmd IsNot Nothing Then
                oCmd.Dispose()
                oCmd = Nothing
            End If

        End Try

    End Sub

    ''' <summary>
    ''' Runs dbo.uspSecurityDeleteMonitorResources with the IDs passed as one string, which is
    ''' omitted when null or empty. It follows the same begin/commit pattern and the same
    ''' rollback-on-any-failure Catch as SaveMonitorResources.
    ''' </summary>
    Public Sub DeleteMonitorResources(Optional ByVal pMonitorResourceIDs As String = Nothing)

        Dim oCmd As SqlClient.SqlCommand = Nothing

        Try

            oCmd = New SqlClient.SqlCommand("dbo.uspSecurityDeleteMonitorResources")

            oCmd.CommandType = CommandType.StoredProcedure

            If pMonitorResourceIDs IsNot Nothing AndAlso pMonitorResourceIDs.Length > 0 Then
                oCmd.Parameters.Add("@pMonitorResourceIDs", SqlDbType.VarChar).Value = pMonitorResourceIDs
            End If

            If DBHelper.inTransaction Then

                oCmd.Transaction = DBHelper.Transaction

                Wic.Common.DBUtil.ExecuteNonQuery(oCmd, DBHelper.DatabaseConnection)

            Else

                oCmd.Transaction = DBHelper.BeginTrans

                Wic.Common.DBUtil.ExecuteNonQuery(oCmd, DBHelper.DatabaseConnection)

                DBHelper.CommitTrans()

            End If


        Catch oEx As Exception
            DBHelper.RollbackTrans()
            Throw oEx

        Finally

            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If

            ' Clean up oCmd, if created
            If oCmd IsNot Nothing Then
                oCmd.Dispose()
                oCmd = Nothing
            End If

        End Try

    End Sub

    ''' <summary>
    ''' Runs dbo.uspVendorReportBenefitsRedeemed and passes the result through
    ''' DBUtil.TransformDataSet with False as its last argument. The other transformed reports pass
    ''' True. Vendor IDs and stamp numbers each go as a single string, and dates and the flag are
    ''' typed Object so that arguments the caller leaves out are simply not sent.
    ''' </summary>
    Public Function VendorReportBenefitsRedeemed(Optional ByVal pVendorIDs As String = Nothing, Optional ByVal pStampNumbers As String = Nothing, Optional ByVal pStartDate As Object = Nothing, Optional ByVal pEndDate As Object = Nothing, Optional ByVal pUseSingleTableView As Object = Nothing) As DataSet

        Dim oCmd As SqlClient.SqlCommand = Nothing
        Dim oResult As DataSet = Nothing

        Try

            oCmd = New SqlClient.SqlCommand("dbo.uspVendorReportBenefitsRedeemed")

            oCmd.CommandType = CommandType.StoredProcedure

            ' 5 * 60 = 300 seconds, ten times SqlCommand's default of 30 seconds.
            oCmd.CommandTimeout = 5 * 60

            If pVendorIDs IsNot Nothing AndAlso pVendorIDs.Length > 0 Then
                oCmd.Parameters.Add("@pVendorIDs", SqlDbType.VarChar).Value = pVendorIDs
            End If

            If pStampNumbers IsNot Nothing AndAlso pStampNumbers.Length > 0 Then
                oCmd.Parameters.Add("@pStampNumbers", SqlDbType.VarChar).Value = pStampNumbers
            End If

            ' Only a boxed DateTime is sent. A date passed as a string fails the TypeOf test and
            ' is left off rather than parsed.
            If pStartDate IsNot Nothing AndAlso TypeOf pStartDate Is DateTime Then
                oCmd.Parameters.Add("@pStartDate", SqlDbType.DateTime).Value = pStartDate
            End If

            If pEndDate IsNot Nothing AndAlso TypeOf pEndDate Is DateTime Then
                oCmd.Parameters.Add("@pEndDate", SqlDbType.DateTime).Value = pEndDate
            End If

            ' Same test as for the dates: only a real Boolean adds the bit parameter, converted to
            ' 1 or 0 by And 1.
            If pUseSingleTableView IsNot Nothing AndAlso TypeOf pUseSingleTableView Is Boolean Then
                oCmd.Parameters.Add("@pUseSingleTableView", SqlDbType.Bit).Value = CByte(pUseSingleTableView And 1)
            End If

            If DBHelper.inTransaction Then
                oCmd.Transaction = DBHelper.Transaction
                Return DBUtil.TransformDataSet(Wic.Common.DBUtil.ExecuteDataSet(oCmd, DBHelper.DatabaseConnection), 0, False)
            Else
                Return DBUtil.TransformDataSet(Wic.Common.DBUtil.ExecuteDataSet(oCmd, DBHelper.DatabaseConnection), 0, False)
            End If

        Catch oEx As Exception

            If DBHelper.inTransaction Then
                DBHelper.RollbackTrans()
            End If

            Throw oEx

        Finally

            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If

            ' Clean up oCmd, if created
            If oCmd IsNot Nothing Then
                oCmd.Dispose()
                oCmd = Nothing
            End If

        End Try

    End Function

    ''' <summary>
    ''' Runs dbo.uspVendorReportPeerGroupPriceOverride with the peer group IDs as one string and
    ''' optional DateTime and Boolean filters. Each filter is sent only when it has the right
    ''' runtime type. The result is passed through DBUtil.TransformDataSet with 0 and True, as
    ''' GetLogo and the pricing report do.
    ''' </summary>
    Public Function VendorReportPeerGroupPriceOverride(Optional ByVal pPeerGroupIDs As String = Nothing, Optional ByVal pStartDate As Object = Nothing, Optional ByVal pEndDate As Object = Nothing, Optional ByVal pUseSingleTableView As Object = Nothing) As DataSet

        Dim oCmd As SqlClient.SqlCommand = Nothing

        Try

            oCmd = New SqlClient.SqlCommand("dbo.uspVendorReportPeerGroupPriceOverride")

            oCmd.CommandType = CommandType.StoredProcedure

            If pPeerGroupIDs IsNot Nothing AndAlso pPeerGroupIDs.Length > 0 Then
                oCmd.Parameters.Add("@pPeerGroupIDs", SqlDbType.VarChar).Value = pPeerGroupIDs
            End If

            If pStartDate IsNot Nothing AndAlso TypeOf pStartDate Is DateTime Then
                oCmd.Parameters.Add("@pStartDate", SqlDbType.DateTime).Value = pStartDate
            End If

            If pEndDate IsNot Nothing AndAlso TypeOf pEndDate Is DateTime Then
                oCmd.Parameters.Add("@pEndDate", SqlDbType.DateTime).Value = pEndDate
            End If

            If pUseSingleTableView IsNot Nothing AndAlso TypeOf pUseSingleTableView Is Boolean Then
                oCmd.Parameters.Add("@pUseSingleTableView", SqlDbType.Bit).Value = CByte(pUseSingleTableView And 1)
            End If

            ' Reads only enlist in an open transaction and never start one. A failure still rolls
            ' the caller's transaction back in the Catch.
            If DBHelper.inTransaction Then
                oCmd.Transaction = DBHelper.Transaction
                Return DBUtil.TransformDataSet(Wic.Common.DBUtil.ExecuteDataSet(oCmd, DBHelper.DatabaseConnection), 0, True)
            Else
                Return DBUtil.TransformDataSet(Wic.Common.DBUtil.ExecuteDataSet(oCmd, DBHelper.DatabaseConnection), 0, True)
            End If

        Catch oEx As Exception

            If DBHelper.inTransaction Then
                DBHelper.RollbackTrans()
            End If

            Throw oEx

        Finally

            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If

            ' Clean up oCmd, if created
            If oCmd IsNot Nothing Then
                oCmd.Dispose()
                oCmd = Nothing
            End If

        End Try

    End Function

    ''' <summary>
    ''' Same parameter handling and result transformation as VendorReportPeerGroupPriceOverride, but
    ''' runs dbo.uspVendorReportPeerGroupPricing, with the default command timeout rather than a
    ''' longer one.
    ''' </summary>
    Public Function VendorReportPeerGroupPricing(Optional ByVal pPeerGroupIDs As String = Nothing, Optional ByVal pStartDate As Object = Nothing, Optional ByVal pEndDate As Object = Nothing, Optional ByVal pUseSingleTableView As Object = Nothing) As DataSet

        Dim oCmd As SqlClient.SqlCommand = Nothing

        Try

            oCmd = New SqlClient.SqlCommand("dbo.uspVendorReportPeerGroupPricing")

            oCmd.CommandType = CommandType.StoredProcedure

            If pPeerGroupIDs IsNot Nothing AndAlso pPeerGroupIDs.Length > 0 Then
                oCmd.Parameters.Add("@pPeerGroupIDs", SqlDbType.VarChar).Value = pPeerGroupIDs
            End If

            If pStartDate IsNot Nothing AndAlso TypeOf pStartDate Is DateTime Then
                oCmd.Parameters.Add("@pStartDate", SqlDbType.DateTime).Value = pStartDate
            End If

            If pEndDate IsNot Nothing AndAlso TypeOf pEndDate Is DateTime Then
                oCmd.Parameters.Add("@pEndDate", SqlDbType.DateTime).Value = pEndDate
            End If

            If pUseSingleTableView IsNot Nothing AndAlso TypeOf pUseSingleTableView Is Boolean Then
                oCmd.Parameters.Add("@pUseSingleTableView", SqlDbType.Bit).Value = CByte(pUseSingleTableView And 1)
            End If

            If DBHelper.inTransaction Then
                oCmd.Transaction = DBHelper.Transaction
                Return DBUtil.TransformDataSet(Wic.Common.DBUtil.ExecuteDataSet(oCmd, DBHelper.DatabaseConnection), 0, True)
            Else
                Return DBUtil.TransformDataSet(Wic.Common.DBUtil.ExecuteDataSet(oCmd, DBHelper.DatabaseConnection), 0, True)
            End If

        Catch oEx As Exception

            If DBHelper.inTransaction Then
                DBHelper.RollbackTrans()
            End If

            Throw oEx

        Finally

            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If

            ' Clean up oCmd, if created
            If oCmd IsNot Nothing Then
                oCmd.Dispose()
                oCmd = Nothing
            End If

        End Try

    End Function

    ''' <summary>
    ''' Runs dbo.uspVendorSaveLogo and returns the procedure's scalar result as a String. It returns
    ''' Nothing when the result is DBNull or no value comes back. Outside a caller's transaction the
    ''' save runs and commits in its own transaction, with a 60-second timeout.
    ''' </summary>
    Public Function SaveLogo(Optional ByVal pLogoID As String = Nothing, Optional ByVal pDescription As String = Nothing, Optional ByVal pContents() As Byte = Nothing, Optional ByVal pBase64Contents As String = Nothing, Optional ByVal pSHA512Hash() As Byte = Nothing, Optional ByVal pIsActive As Object = Nothing, Optional ByVal pModifyUserId As String = Nothing) As String

        Dim oCmd As SqlClient.SqlCommand = Nothing
        Dim oResult As Object = Nothing

        Try

            oCmd = New SqlClient.SqlCommand("dbo.uspVendorSaveLogo")

            oCmd.CommandType = CommandType.StoredProcedure

            oCmd.CommandTimeout = 60

            ' The logo ID is sent only if IsNumeric accepts it. CType then rounds it to an Int32
            ' using banker's rounding: "12" gives 12, "12.5" gives 12 and "13.5" gives 14. A
            ' numeric string outside the Int32 range throws OverflowException, which the Catch
            ' rethrows.
            If pLogoID IsNot Nothing AndAlso pLogoID.Length > 0 AndAlso IsNumeric(pLogoID) Then
                oCmd.Parameters.Add("@pLogoID", SqlDbType.Int).Value = CType(pLogoID, Int32)
            End If

            If pDescription IsNot Nothing AndAlso pDescription.Length > 0 Then
                oCmd.Parameters.Add("@pDescription", SqlDbType.VarChar).Value = pDescription
            End If

            ' Raw bytes take precedence. The Base64 text is sent only when pContents is null or
            ' empty, so supplying both sends just the bytes.
            If pContents IsNot Nothing AndAlso pContents.Length > 0 Then
                oCmd.Parameters.Add("@pContents", SqlDbType.VarBinary).Value = pContents
            Else
                If pBase64Contents IsNot Nothing AndAlso pBase64Contents.Length > 0 Then
                    oCmd.Parameters.Add("@pBase64Contents", SqlDbType.VarChar).Value = pBase64Contents
                End If
            End If


            ' The hash is forwarded exactly as given; nothing here computes it or checks it
            ' against the contents.
            If pSHA512Hash IsNot Nothing AndAlso pSHA512Hash.Length > 0 Then
                oCmd.Parameters.Add("@pSHA512Hash", SqlDbType.VarBinary).Value = pSHA512Hash
            End If

            If pIsActive IsNot Nothing AndAlso TypeOf pIsActive Is Boolean Then
                oCmd.Parameters.Add("@pIsActive", SqlDbType.Bit).Value = CByte(pIsActive And 1)
            End If

            If pModifyUserId IsNot Nothing AndAlso pModifyUserId.Length > 0 Then
                oCmd.Parameters.Add("@pModifyUserId", SqlDbType.VarChar).Value = pModifyUserId
            End If


            If DBHelper.inTransaction Then

                oCmd.Transaction = DBHelper.Transaction

                oResult = Wic.Common.DBUtil.ExecuteScalar(oCmd, DBHelper.DatabaseConnection)

            Else

                oCmd.Transaction = DBHelper.BeginTrans

                oResult = Wic.Common.DBUtil.ExecuteScalar(oCmd, DBHelper.DatabaseConnection)

                DBHelper.CommitTrans()

            End If

            ' A NULL first column comes back as DBNull, which is mapped to Nothing. This matters
            ' because converting DBNull to String throws InvalidCastException, while
            ' CType(Nothing, String) is simply Nothing.
            oResult = If(TypeOf oResult Is DBNull, Nothing, oResult)

        Catch oEx As Exception

            If DBHelper.inTransaction Then
                DBHelper.RollbackTrans()
            End If

            Throw oEx

        Finally

            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If

            ' Clean up oCmd, if created
            If oCmd IsNot Nothing Then
                oCmd.Dispose()
                oCmd = Nothing
            End If

        End Try

        ' The Return runs after Finally has closed the connection. A non-string scalar is
        ' converted by CType, so an integer result of 42 is returned as "42".
        Return CType(oResult, String)

    End Function

    ''' <summary>
    ''' Runs dbo.uspVendorGetLogo with the logo IDs as one string and a 60-second timeout. The two
    ''' flags are sent only when they are real Booleans, and the result goes through
    ''' DBUtil.TransformDataSet with 0 and True.
    ''' </summary>
    Public Function GetLogo(Optional ByVal pLogoIDs As String = Nothing, Optional ByVal pLoadImageData As Object = Nothing, Optional ByVal pUseSingleTableView As Object = Nothing) As DataSet

        Dim oCmd As SqlClient.SqlCommand = Nothing

        Try

            oCmd = New SqlClient.SqlCommand("dbo.uspVendorGetLogo")

            oCmd.CommandType = CommandType.StoredProcedure

            oCmd.CommandTimeout = 60

            If pLogoIDs IsNot Nothing AndAlso pLogoIDs.Length > 0 Then
                oCmd.Parameters.Add("@pLogoIDs", SqlDbType.VarChar).Value = pLogoIDs
            End If

            If pLoadImageData IsNot Nothing AndAlso TypeOf pLoadImageData Is Boolean Then
                oCmd.Parameters.Add("@pLoadImageData", SqlDbType.Bit).Value = CByte(pLoadImageData And 1)
            End If

            If pUseSingleTableView IsNot Nothing AndAlso TypeOf pUseSingleTableView Is Boolean Then
                oCmd.Parameters.Add("@pUseSingleTableView", SqlDbType.Bit).Value = CByte(pUseSingleTableView And 1)
            End If

            If DBHelper.inTransaction Then
                oCmd.Transaction = DBHelper.Transaction
                Return DBUtil.TransformDataSet(Wic.Common.DBUtil.ExecuteDataSet(oCmd, DBHelper.DatabaseConnection), 0, True)
            Else
                Return DBUtil.TransformDataSet(Wic.Common.DBUtil.ExecuteDataSet(oCmd, DBHelper.DatabaseConnection), 0, True)
            End If

        Catch oEx As Exception

            If DBHelper.inTransaction Then
                DBHelper.RollbackTrans()
            End If

            Throw oEx

        Finally

            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If

            ' Clean up oCmd, if created
            If oCmd IsNot Nothing Then
                oCmd.Dispose()
                oCmd = Nothing
            End If

        End Try

    End Function

    ''' <summary>
    ''' Runs dbo.uspVendorDeleteLogo with the logo IDs as one string, which is omitted when null or
    ''' empty, under a 60-second timeout. It begins and commits its own transaction when none is
    ''' open. Its Catch rolls back only when DBHelper reports a transaction.
    ''' </summary>
    Public Sub DeleteLogo(Optional ByVal pLogoIDs As String = Nothing)

        Dim oCmd As SqlClient.SqlCommand = Nothing

        Try

            oCmd = New SqlClient.SqlCommand("dbo.uspVendorDeleteLogo")

            oCmd.CommandType = CommandType.StoredProcedure

            oCmd.CommandTimeout = 60

            If pLogoIDs IsNot Nothing AndAlso pLogoIDs.Length > 0 Then
                oCmd.Parameters.Add("@pLogoIDs", SqlDbType.VarChar).Value = pLogoIDs
            End If

            If DBHelper.inTransaction Then

                oCmd.Transaction = DBHelper.Transaction

                Wic.Common.DBUtil.ExecuteNonQuery(oCmd, DBHelper.DatabaseConnection)

            Else

                oCmd.Transaction = DBHelper.BeginTrans

                Wic.Common.DBUtil.ExecuteNonQuery(oCmd, DBHelper.DatabaseConnection)

                DBHelper.CommitTrans()

            End If


        Catch oEx As Exception

            ' This rollback covers both a caller's transaction and one begun in this method, since
            ' DBHelper reports either one the same way.
            If DBHelper.inTransaction Then
                DBHelper.RollbackTrans()
            End If

            Throw oEx

        Finally

            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If

            ' Clean up oCmd, if created
            If oCmd IsNot Nothing Then
                oCmd.Dispose()
                oCmd = Nothing
            End If

        End Try

    End Sub

End Class
