Imports System.Data.SqlClient
Imports WIC.Common.DBUtil
Imports System.Text
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common

Public Class DataSynchronizationMIMETOManager
    Inherits WIC.Common.BusinessManagerBase

    Private Const CLASS_VERSION As String = "1.00.23"
    ''' <summary>
    ''' The trace source is named after the class's full name, so trace configuration must use that
    ''' name.
    ''' </summary>
    Private Shared mTS As New TraceSource(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.FullName, SourceLevels.All)
    Public mLastSQL As String

    Public ReadOnly Property ClassVersion() As String
        Get
            Return CLASS_VERSION
        End Get
    End Property

    ''' <summary>
    ''' Returns "" rather than throwing, so the logging that calls it cannot fail on connection
    ''' problems.
    ''' </summary>
    Public Function DBName() As String
        Try
            Return DBHelper.DatabaseConnection.Database
        Catch ex As Exception
            Return ""
        End Try
    End Function

    Public Function ServerName() As String
        Try
            ' Only DataSource is read from the parsed connection string; no connection is opened.
            Dim SSSB As New SqlConnectionStringBuilder(DBHelper.DatabaseConnection.ConnectionString)
            Return SSSB.DataSource
        Catch ex As Exception
            Return ""
        End Try
    End Function

    Private Sub LogmTSManagerInfo()
        ' A Static local in an instance method lives per instance, so each manager logs its server
        ' info once.
        Static bAlreadyLogged As Boolean = False
        If bAlreadyLogged Then Exit Sub
        bAlreadyLogged = True
        mTS.TraceInformation("{0},ServerName:{1},DBName{2},v{3}", Now, ServerName(), DBName(), CLASS_VERSION)
    End Sub

    Public Overrides Sub Verify()


    End Sub

    ''' <summary>
    ''' Generates a general quick query of agencies and clinics
    ''' </summary>
    ''' <param name="bIsOnlyDownloadable">0=No 1=Yes. Default is 0.  Null Allowed.</param>
    ''' <returns>Just these 3 columns: ClinicID, MIMETOClinicId, Name</returns>
    ''' <remarks>For Cases: 17911 and 17912</remarks>
    Public Function MIMETO_ClinicsGetGeneralList(Optional ByVal bIsOnlyDownloadable As Boolean = False) As DataTable

        Dim DT As New DataTable("GetGeneralListOfAgenciesAndClinics", "nsGetGeneralListOfAgenciesAndClinics")
        Dim sSQL As String = ""

        Try
            LogmTSManagerInfo()

            Using Cmd As New SqlCommand("uspMIMETO_ClinicsGetGeneralList", DBHelper.DatabaseConnection)
                Cmd.CommandType = CommandType.StoredProcedure
                ' IIf returns Object, so the Boolean is turned into an explicit 1 or 0 for the Bit
                ' parameter.
                Cmd.Parameters.Add("@IsOnlyDownloadable", SqlDbType.Bit).Value = IIf(bIsOnlyDownloadable, 1, 0)

                sSQL = BuildSQLLogStringFromCmd(Cmd)
                Using Adp As New SqlDataAdapter(Cmd)
                    Adp.Fill(DT)
                End Using
            End Using
            mTS.TraceEvent(TraceEventType.Information, 0, System.Reflection.MethodBase.GetCurrentMethod().Name & vbNewLine & sSQL & vbNewLine & "DT.Rows.Count:" & DT.Rows.Count)

        Catch ex As Exception
            mTS.TraceEvent(TraceEventType.Error, 0, "Exception In " & System.Reflection.MethodBase.GetCurrentMethod().Name & ex.Message & vbNewLine & sSQL)
            Throw
        Finally
            ' Only Close the connection if we are not in a transaction, else leave it open and let the caller close it
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

        Return DT

    End Function
#Region " MIMETO_Clinic "

    ''' <summary>
    ''' Errors are not rethrown here. Any failure, including an empty result where Rows(0) throws,
    ''' ends up in LastErr, and callers must check it.
    ''' </summary>
    Public Function GetDBInfo() As DBInfo
        Dim DBInfoBO As New DBInfo
        Dim sSQL As String = ""
        Try
            LogmTSManagerInfo()
            Using Cmd As New SqlCommand("uspDBInfo1", DBHelper.DatabaseConnection)
                Cmd.CommandType = CommandType.StoredProcedure
                sSQL = BuildSQLLogStringFromCmd(Cmd)
                Dim DT As New DataTable("GetDBInfo")
                Using Adp As New SqlDataAdapter(Cmd)
                    Adp.Fill(DT)
                    ' The row is read only after Fill; a missing column reads as "" through
                    ' GetRowString.
                    DBInfoBO.DBName = GetRowString(DT.Rows(0), "DBName")
                    DBInfoBO.Edition = GetRowString(DT.Rows(0), "Edition")
                    DBInfoBO.Instance = GetRowString(DT.Rows(0), "Instance")
                    DBInfoBO.ProductLevel = GetRowString(DT.Rows(0), "ProductLevel")
                    DBInfoBO.ProductVersion = GetRowString(DT.Rows(0), "ProductVersion")
                    DBInfoBO.ServerName = GetRowString(DT.Rows(0), "ServerName")
                    DBInfoBO.Version = GetRowString(DT.Rows(0), "Version")
                End Using
            End Using
        Catch ex As Exception
            DBInfoBO.LastErr = ex.Message
        End Try

        Return DBInfoBO

    End Function

    ''' <summary>
    ''' A missing column returns "" instead of throwing.
    ''' </summary>
    Private Function GetRowString(ByVal oRow As DataRow, ByVal sColumn As String) As String
        Try
            Return oRow(sColumn).ToString()
        Catch ex As Exception
            Return ""
        End Try
    End Function

    Public Function MIMETO_ClinicsLoadByID(ByVal pPK As String) As MIMETO_Clinic
        Dim BO As New MIMETO_Clinic
        Try
            LogmTSManagerInfo()
            Using Cmd As New SqlCommand("uspMIMETO_ClinicsGetByID", DBHelper.DatabaseConnection)
                Cmd.CommandType = CommandType.StoredProcedure
                ' New Guid throws FormatException for a malformed key before any query runs.
                Cmd.Parameters.Add("@MimetoClinicId", SqlDbType.UniqueIdentifier).Value = New Guid(pPK)
                Dim BOs As MIMETO_Clinics = MIMETO_ClinicsGetByCMD(Cmd)
                ' If no row matches, a new empty MIMETO_Clinic is returned, never Nothing.
                If BOs.Count > 0 Then BO = BOs(0)
            End Using
        Catch ex As Exception
            mTS.TraceEvent(TraceEventType.Error, 0, "Exception In " & System.Reflection.MethodBase.GetCurrentMethod().Name & ex.Message)
            Throw
        Finally
            ' Only Close the connection if we are not in a transaction, else leave it open and let the caller close it
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
        Return BO

    End Function
    Public Function MIMETO_ClinicsGetAll(ByVal bIsOnlyDownloadable As Boolean) As MIMETO_Clinics
        ' For Cases: 19011 and 19012
        Dim BOs As New MIMETO_Clinics
        Try
            LogmTSManagerInfo()
            Using Cmd As New SqlCommand("uspMIMETO_ClinicsGetAll", DBHelper.DatabaseConnection)
                Cmd.CommandType = CommandType.StoredProcedure
                Cmd.Parameters.Add("@IsOnlyDownloadable", SqlDbType.Bit).Value = IIf(bIsOnlyDownloadable, 1, 0)
                BOs = MIMETO_ClinicsGetByCMD(Cmd)
            End Using
        Catch ex As Exception
            mTS.TraceEvent(TraceEventType.Error, 0, "Exception In " & System.Reflection.MethodBase.GetCurrentMethod().Name & ex.Message)
            Throw
        Finally
            ' Only Close the connection if we are not in a transaction, else leave it open and let the caller close it
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
        Return BOs

    End Function

    Public Function MIMETO_ClinicsGetAllByAgencyIDServiceSiteID(ByVal sAgencyID As String, ByVal sServiceSiteID As String) As MIMETO_Clinics
        ' For Cases: 18610 and 18611
        Dim BOs As New MIMETO_Clinics
        Try
            LogmTSManagerInfo()
            Using Cmd As New SqlCommand("uspMIMETO_ClinicsGetAllByAgencyIDServiceSiteID", DBHelper.DatabaseConnection)
                Cmd.CommandType = CommandType.StoredProcedure
                ' SqlClient truncates a string longer than the declared size of 3 when it sends
                ' it, so longer IDs are matched on their first three characters.
                Cmd.Parameters.Add("@AgencyID", SqlDbType.VarChar, 3).Value = sAgencyID
                Cmd.Parameters.Add("@ServiceSiteID", SqlDbType.VarChar, 3).Value = sServiceSiteID
                BOs = MIMETO_ClinicsGetByCMD(Cmd)
            End Using
        Catch ex As Exception
            mTS.TraceEvent(TraceEventType.Error, 0, "Exception In " & System.Reflection.MethodBase.GetCurrentMethod().Name & ex.Message)
            Throw
        Finally
            ' Only Close the connection if we are not in a transaction, else leave it open and let the caller close it
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
        Return BOs

    End Function

    ''' <summary>
    ''' Private Routine to Get Results from Prebuilt Command Object
    ''' </summary>
    ''' <param name="Cmd"></param>
    ''' <returns>Collection of BOs</returns>
    ''' <remarks></remarks>
    Private Function MIMETO_ClinicsGetByCMD(ByVal Cmd As SqlCommand) As MIMETO_Clinics
        ' The caller owns the command and its connection. This method never closes anything; the
        ' caller's Finally does.
        Dim BOs As New MIMETO_Clinics       ' alter - to return list of business object
        Dim sSQL As String = ""

        Try
            sSQL = BuildSQLLogStringFromCmd(Cmd)
            Dim DT As New DataTable("MIMETO_Clinics", "nsMIMETO_Clinics")
            Using Adp As New SqlDataAdapter(Cmd)
                Adp.Fill(DT)
            End Using
            mTS.TraceEvent(TraceEventType.Information, 0, System.Reflection.MethodBase.GetCurrentMethod().Name & vbNewLine & sSQL & vbNewLine & "DT.Rows.Count:" & DT.Rows.Count)

            For Each row As DataRow In DT.Rows
                Dim BO As New MIMETO_Clinic()         ' add instance
                With BO     ' notice: WITH keyword
                    ' Guid.ToString yields lowercase hex. Upper-casing keeps the string ID in one
                    ' case for comparisons with other IDs.
                    .MimetoClinicId = row("MimetoClinicId").ToString.ToUpper ' need to ensure uppercase
                    .AgencyID = FixNullString(row("AgencyID"))          ' string field
                    .ServiceSiteID = FixNullString(row("ServiceSiteID"))          ' string field
                    .IsOnline = FixNullInt(row("IsOnline"))          ' int field
                    .IsActive = FixNullInt(row("IsActive"))          ' int field
                    ' These two Boolean columns are assigned without a FixNull helper, so a NULL
                    ' in either makes the conversion throw and aborts the whole load.
                    .AllowForceCheckOut = row("AllowForceCheckOut")         ' boolean field
                    .DefaultToLocked = row("DefaultToLocked")         ' boolean field
                    ' When these columns come back as Boolean (they are written as Bit),
                    ' CInt(True) is -1, so IsOnline, IsActive and IsDownloadable hold -1 or 0,
                    ' never 1. Test them against 0 rather than 1.
                    .IsDownloadable = FixNullInt(row("IsDownloadable"))          ' int field
                    .CreateUserID = FixNullString(row("CreateUserID"))          ' string field
                    .CreateDate = FixNullDate(row("CreateDtTm"))          ' date field
                    .ModifyUserID = FixNullString(row("ModifyUserID"))          ' string field
                    .ModifyDate = FixNullDate(row("ModifyDtTm"))          ' date field

                End With        ' notice: END WITH
                BOs.Add(BO)                          ' alter to add instance to collection
            Next
        Catch ex As Exception
            mTS.TraceEvent(TraceEventType.Error, 0, "Exception In " & System.Reflection.MethodBase.GetCurrentMethod().Name & sSQL & vbNewLine & ex.Message)
            Throw
        End Try

        Return BOs                          ' alter to return collection
    End Function

    Public Sub MIMETO_ClinicsUpdate(ByVal pMIMETO_Clinics As MIMETO_Clinics)
        ' Update each business object in the collection
        Try
            LogmTSManagerInfo()
            mTS.TraceEvent(TraceEventType.Information, 0, System.Reflection.MethodBase.GetCurrentMethod().Name)

            ' Only objects flagged Dirty are written. Each one goes through
            ' MIMETO_ClinicsUpdateSingle with its own transaction, and an exception stops the loop at
            ' that clinic.
            For Each obj As MIMETO_Clinic In pMIMETO_Clinics
                If obj.Dirty Then
                    MIMETO_ClinicsUpdateSingle(obj)
                End If
            Next
        Catch ex As Exception
            mTS.TraceEvent(TraceEventType.Error, 0, "Exception In " & System.Reflection.MethodBase.GetCurrentMethod().Name)
            Throw
        Finally
            ' Only Close the connection if we are not in a transaction, else leave it open and let the caller close it
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

    Public Function MIMETO_ClinicsUpdateSingle(ByVal oDtl As MIMETO_Clinic) As Integer    ' pass data object
        Dim nRecs As Integer = 0
        Dim sSQL As String = ""
        Try
            LogmTSManagerInfo()
            ' The update, the no-longer-downloadable call and the preload refresh share one
            ' transaction. The Catch rolls all three back.
            DBHelper.BeginTrans()       ' Start the transaction
            Using Cmd As New SqlCommand("uspMIMETO_ClinicsUpdate", DBHelper.DatabaseConnection, DBHelper.Transaction)
                Cmd.CommandType = CommandType.StoredProcedure
                ' The PK of Mimeto_Clinics is MimetoClinicId (formerly AgencyId and ServiceSiteId).
                ' AgencyId and ServiceSiteId are no longer updatable.
                Cmd.Parameters.Add("@IsDownloadable", SqlDbType.Bit).Value = oDtl.IsDownloadable
                Cmd.Parameters.Add("@AllowForceCheckOut", SqlDbType.Bit).Value = oDtl.AllowForceCheckOut
                Cmd.Parameters.Add("@DefaultToLocked", SqlDbType.Bit).Value = oDtl.DefaultToLocked
                Cmd.Parameters.Add("@ModifyUserID", SqlDbType.VarChar, 40).Value = DBHelper.User
                Cmd.Parameters.Add("@ModifyDtTm", SqlDbType.DateTime).Value = Date.Now
                ' Rows are matched only by MimetoClinicId. AgencyID and ServiceSiteID are not sent,
                ' so they cannot change here. New Guid throws if the ID text is not a GUID, which
                ' rolls back the transaction.
                Cmd.Parameters.Add("@MimetoClinicId", SqlDbType.UniqueIdentifier).Value = New Guid(oDtl.MimetoClinicId)

                sSQL = BuildSQLLogStringFromCmd(Cmd)
                ' Execute the Update and return the RowCount (should be only 0 or 1 because key id field
                ' (without TimeStamp Col) is required (or sql WHERE clause design is incorrect))
                nRecs = Cmd.ExecuteNonQuery()
            End Using
            mTS.TraceEvent(TraceEventType.Information, 0, System.Reflection.MethodBase.GetCurrentMethod().Name & vbNewLine & sSQL & vbNewLine & "With nRecs Affected:" & nRecs)

            ' A value of 0 marks the clinic as no longer downloadable. That call runs in the same
            ' transaction as the update above, so both commit or both roll back.
            If oDtl.IsDownloadable = 0 Then
                Using Cmd As New SqlCommand("uspMIMETO_ClinicsMimetoClinicIDNoLongerDownloadable", DBHelper.DatabaseConnection, DBHelper.Transaction)
                    Cmd.CommandType = CommandType.StoredProcedure
                    Cmd.Parameters.Add("@ModifyUserID", SqlDbType.VarChar, 20).Value = DBHelper.User
                    Cmd.Parameters.Add("@ModifyDtTm", SqlDbType.DateTime).Value = Date.Now
                    Cmd.Parameters.Add("@MimetoClinicId", SqlDbType.UniqueIdentifier).Value = New Guid(oDtl.MimetoClinicId)

                    sSQL = BuildSQLLogStringFromCmd(Cmd)
                    ' This overwrites nRecs. When IsDownloadable is 0, the method returns the row
                    ' count of this call, not the one from the update.
                    nRecs = Cmd.ExecuteNonQuery()
                End Using
                mTS.TraceEvent(TraceEventType.Information, 0, System.Reflection.MethodBase.GetCurrentMethod().Name & vbNewLine & sSQL & vbNewLine & "With nRecs Affected:" & nRecs)

            End If

            ' Any nonzero IsDownloadable, including the -1 that FixNullInt gives for a true bit,
            ' counts as True here. The preload refresh then runs only if the caller also set
            ' UpdatePreloadTables.
            If oDtl.IsDownloadable Then
                If oDtl.UpdatePreloadTables Then
                    Dim ACMPTDU As New PreloadTableDataUpdatesNeeded
                    ' Only this clinic is put on the change list, so SP1 refreshes preload data
                    ' for this clinic alone.
                    ACMPTDU.AddClinicID(oDtl.MimetoClinicId)
                    mTS.TraceInformation("Running ProcessMIMETOPreloadTableDataUpdates...")
                    ACMPTDU.SetChangeListForClinicMarkedAsDownloadable()
                    ProcessMIMETOPreloadTableDataUpdates(ACMPTDU.GetChangeListForSP)
                End If
            End If

            DBHelper.CommitTrans()
        Catch ex As Exception
            ' Rollback comes before the log and rethrow, so the Finally sees no active transaction
            ' and closes the connection.
            DBHelper.RollbackTrans()
            mTS.TraceEvent(TraceEventType.Error, 0, "Exception In " & System.Reflection.MethodBase.GetCurrentMethod().Name & ex.Message & vbNewLine & sSQL)
            Throw
        Finally
            ' Only Close the connection if we are not in a transaction, else leave it open and let the caller close it
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
        Return nRecs
    End Function

    ''' <summary>
    ''' Runs on the caller's helper and transaction so it can be part of a larger unit of work. The
    ''' audit user still comes from this manager's DBHelper.User.
    ''' </summary>
    Public Function MIMETO_ClinicsInsert(ByVal oDtl As MIMETO_Clinic, ByVal pDBHelper As DRALENIA.BPDS.DataAccess.DBHelper) As Integer
        Dim nRecs As Integer = 0
        Dim sSQL As String = ""
        Try
            LogmTSManagerInfo()
            Using Cmd As New SqlCommand("uspMIMETO_ClinicsInsert", pDBHelper.DatabaseConnection, pDBHelper.Transaction)
                Cmd.CommandType = CommandType.StoredProcedure
                Cmd.Parameters.Add("@MimetoClinicId", SqlDbType.UniqueIdentifier).Value = New Guid(oDtl.MimetoClinicId)
                Cmd.Parameters.Add("@AgencyID", SqlDbType.VarChar, 3).Value = oDtl.AgencyID
                Cmd.Parameters.Add("@ServiceSiteID", SqlDbType.VarChar, 3).Value = oDtl.ServiceSiteID
                Cmd.Parameters.Add("@IsOnline", SqlDbType.Bit).Value = oDtl.IsOnline
                Cmd.Parameters.Add("@IsActive", SqlDbType.Bit).Value = oDtl.IsActive
                Cmd.Parameters.Add("@IsDownloadable", SqlDbType.Bit).Value = oDtl.IsDownloadable
                Cmd.Parameters.Add("@CreateUserID", SqlDbType.VarChar, 40).Value = DBHelper.User
                Cmd.Parameters.Add("@CreateDtTm", SqlDbType.DateTime).Value = Date.Now
                Cmd.Parameters.Add("@ModifyUserID", SqlDbType.VarChar, 40).Value = DBHelper.User
                Cmd.Parameters.Add("@ModifyDtTm", SqlDbType.DateTime).Value = Date.Now

                sSQL = BuildSQLLogStringFromCmd(Cmd)
                ' Execute the Insert and return the RowCount (should be only 1)
                nRecs = Cmd.ExecuteNonQuery()
            End Using
            mTS.TraceEvent(TraceEventType.Information, 0, System.Reflection.MethodBase.GetCurrentMethod().Name & vbNewLine & sSQL & vbNewLine & "With nRecs Affected:" & nRecs)
        Catch ex As Exception
            mTS.TraceEvent(TraceEventType.Error, 0, "Exception In " & System.Reflection.MethodBase.GetCurrentMethod().Name & ex.Message & vbNewLine & sSQL)
            Throw
        Finally
            ' Only Close the connection if we are not in a transaction, else leave it open and let the caller close it
            If Not pDBHelper.inTransaction AndAlso pDBHelper.DatabaseConnection.State = ConnectionState.Open Then
                pDBHelper.DatabaseConnection.Close()
            End If
        End Try
        Return nRecs
    End Function

    Public Function MIMETO_ClinicsDelete(ByVal sPK As String) As Integer
        Dim nRecs As Integer = 0
        Dim sSQL As String = ""
        Try
            LogmTSManagerInfo()
            Using Cmd As New SqlCommand("uspMIMETO_ClinicsDelete", DBHelper.DatabaseConnection)
                Cmd.CommandType = CommandType.StoredProcedure
                Cmd.Parameters.Add("@MimetoClinicId", SqlDbType.UniqueIdentifier).Value = New Guid(sPK)
                sSQL = BuildSQLLogStringFromCmd(Cmd)
                ' Execute the Update and return the RowCount (should be only 0 or 1 because key id field
                ' (without TimeStamp Col) is required (or sql WHERE clause design is incorrect))
                nRecs = Cmd.ExecuteNonQuery()
            End Using
            mTS.TraceEvent(TraceEventType.Information, 0, System.Reflection.MethodBase.GetCurrentMethod().Name & vbNewLine & sSQL & vbNewLine & "With nRecs Affected:" & nRecs)
        Catch ex As Exception
            mTS.TraceEvent(TraceEventType.Error, 0, "Exception In " & System.Reflection.MethodBase.GetCurrentMethod().Name & ex.Message & vbNewLine & sSQL)
            Throw
        Finally
            ' Only Close the connection if we are not in a transaction, else leave it open and let the caller close it
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
        Return nRecs
    End Function

    Public Function MIMETO_ClinicsDeleteByAgencyID(ByVal sAgencyIDBeingDeleted As String) As Integer
        Dim nRecs As Integer = 0
        Dim sSQL As String = ""
        Try
            LogmTSManagerInfo()
            Using Cmd As New SqlCommand("uspMIMETO_ClinicsDeleteByAgencyID", DBHelper.DatabaseConnection)
                Cmd.CommandType = CommandType.StoredProcedure
                Cmd.Parameters.Add("@AgencyID", SqlDbType.VarChar, 3).Value = sAgencyIDBeingDeleted
                sSQL = BuildSQLLogStringFromCmd(Cmd)
                ' Execute the Update and return the RowCount (should be only 0 or 1 because key id field
                ' (without TimeStamp Col) is required (or sql WHERE clause design is incorrect))
                nRecs = Cmd.ExecuteNonQuery()
            End Using
            mTS.TraceEvent(TraceEventType.Information, 0, System.Reflection.MethodBase.GetCurrentMethod().Name & vbNewLine & sSQL & vbNewLine & "With nRecs Affected:" & nRecs)
        Catch ex As Exception
            mTS.TraceEvent(TraceEventType.Error, 0, "Exception In " & System.Reflection.MethodBase.GetCurrentMethod().Name & ex.Message & vbNewLine & sSQL)
            Throw
        Finally
            ' Only Close the connection if we are not in a transaction, else leave it open and let the caller close it
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
        Return nRecs
    End Function

#End Region


    Public Function MIMETO_SkeletonsForSelectedClinicGetBySelectedClinicID(ByVal pSelectedClinicID As String) As MIMETO_SkeletonsForSelectedClinics

        Dim BOs As New MIMETO_SkeletonsForSelectedClinics
        Dim sSQL As String = ""

        Try
            LogmTSManagerInfo()
            Dim DT As New DataTable("MIMETO_SkeletonsForSelectedClinic", "nsMIMETO_SkeletonsForSelectedClinic")
            Using Cmd As New SqlCommand("uspMIMETO_SkeletonsForSelectedClinicGetBySelectedClinicID", DBHelper.DatabaseConnection)
                Cmd.CommandType = CommandType.StoredProcedure
                Cmd.Parameters.Add("@SelectedClinicID", SqlDbType.UniqueIdentifier).Value = New Guid(pSelectedClinicID)
                sSQL = BuildSQLLogStringFromCmd(Cmd)
                Using Adp As New SqlDataAdapter(Cmd)
                    Adp.Fill(DT)
                End Using
            End Using
            mTS.TraceEvent(TraceEventType.Information, 0, System.Reflection.MethodBase.GetCurrentMethod().Name & vbNewLine & sSQL & vbNewLine & "DT.Rows.Count:" & DT.Rows.Count)

            For Each row As DataRow In DT.Rows
                Dim BO As New MIMETO_SkeletonsForSelectedClinic()         ' add instance
                With BO     ' notice: WITH keyword
                    .SkeletonsForSelectedClinicID = row("SkeletonsForSelectedClinicID")         ' int field
                    .SelectedClinicID = FixNullString(row("SelectedClinicID").ToString).ToUpper           ' guid field
                    .SkeletonClinicID = FixNullString(row("SkeletonClinicID").ToString).ToUpper           ' guid field
                    .CreateUserID = FixNullString(row("CreateUserID"))          ' string field
                    .CreateDate = FixNullDate(row("CreateDtTm"))          ' date field
                    .ModifyUserID = FixNullString(row("ModifyUserID"))          ' string field
                    .ModifyDate = FixNullDate(row("ModifyDtTm"))          ' date field
                End With        ' notice: END WITH
                BOs.Add(BO)                          ' alter to add instance to collection
            Next
        Catch ex As Exception
            mTS.TraceEvent(TraceEventType.Error, 0, "Exception In " & System.Reflection.MethodBase.GetCurrentMethod().Name & ex.Message & vbNewLine & sSQL)
            Throw
        Finally
            ' Only Close the connection if we are not in a transaction, else leave it open and let the caller close it
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
        Return BOs                          ' alter to return collection
    End Function
    ''' <summary>
    ''' All rows are inserted in one transaction; one bad row rolls back every insert and the
    ''' preload refresh. The returned nRecs is only the last row's count, and 0 for an empty table.
    ''' </summary>
    Public Function MIMETO_SkeletonsForSelectedClinicInsert(ByVal DT As DataTable) As Integer
        ' pass data table or pass individual columns
        ' Insert the data into the table in SQL Server
        Dim nRecs As Integer = 0

        Dim PTDU As PreloadTableDataUpdatesNeeded       ' when we pick up miscellaneous preloads (MIMETO FR4)
        Dim sSQL As String = ""
        Try
            LogmTSManagerInfo()
            DBHelper.BeginTrans()
            For Each Row As DataRow In DT.Rows
                Using Cmd As New SqlCommand("uspMIMETO_SkeletonsForSelectedClinicInsert", DBHelper.DatabaseConnection, DBHelper.Transaction)
                    Cmd.CommandType = CommandType.StoredProcedure
                    ' A DBNull cell becomes "" through ToString, and New Guid throws on that or on
                    ' any non-GUID text. The whole batch then rolls back.
                    Cmd.Parameters.Add("@SelectedClinicID", SqlDbType.UniqueIdentifier).Value = New Guid(Row("SelectedClinicID").ToString)
                    Cmd.Parameters.Add("@SkeletonClinicID", SqlDbType.UniqueIdentifier).Value = New Guid(Row("SkeletonClinicID").ToString)
                    Cmd.Parameters.Add("@CreateUserID", SqlDbType.VarChar, 20).Value = DBHelper.User
                    Cmd.Parameters.Add("@CreateDtTm", SqlDbType.DateTime).Value = Date.Now
                    Cmd.Parameters.Add("@ModifyUserID", SqlDbType.VarChar, 20).Value = DBHelper.User
                    Cmd.Parameters.Add("@ModifyDtTm", SqlDbType.DateTime).Value = Date.Now

                    sSQL = BuildSQLLogStringFromCmd(Cmd)
                    ' Execute the Insert and return the RowCount 
                    nRecs = Cmd.ExecuteNonQuery()
                End Using
                mTS.TraceEvent(TraceEventType.Information, 0, System.Reflection.MethodBase.GetCurrentMethod().Name & vbNewLine & sSQL & vbNewLine & "with nRecs Affected:" & nRecs)
            Next

            ' No clinic IDs are added to PTDU here. The change list sent to SP1 comes only from
            ' SetChangeListForClinicMarkedAsDownloadable, and it runs even when DT has no rows.
            PTDU = New PreloadTableDataUpdatesNeeded
            PTDU.SetChangeListForClinicMarkedAsDownloadable()
            ProcessMIMETOPreloadTableDataUpdates(PTDU.GetChangeListForSP)

            DBHelper.CommitTrans()
        Catch ex As Exception
            DBHelper.RollbackTrans()
            mTS.TraceEvent(TraceEventType.Error, 0, "Exception In " & System.Reflection.MethodBase.GetCurrentMethod().Name & ex.Message & vbNewLine & sSQL)
            Throw
        Finally
            ' Only Close the connection if we are not in a transaction, else leave it open and let the caller close it
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
        Return nRecs

    End Function

    ''' <summary>
    ''' Unlike the insert, these deletes run without a transaction. Each row is final once executed,
    ''' so a failing row leaves earlier deletes in place. The result is the last row's count.
    ''' </summary>
    Public Function MIMETO_SkeletonsForSelectedClinicDeleteBySelectedAndSkeletonClinicID(ByVal pDT As DataTable)
        Dim nRecs As Integer = 0
        Dim sSQL As String = ""

        Try
            LogmTSManagerInfo()
            For Each Row As DataRow In pDT.Rows
                ' A new command is built per row because the parameters are added fresh each time.
                Using Cmd As New SqlCommand("uspMIMETO_SkeletonsForSelectedClinicDeleteBySelectedAndSkeletonClinicID", DBHelper.DatabaseConnection)
                    Cmd.CommandType = CommandType.StoredProcedure
                    Cmd.Parameters.Add("@SelectedClinicID", SqlDbType.UniqueIdentifier).Value = New Guid(Row("SelectedClinicID").ToString)
                    Cmd.Parameters.Add("@SkeletonClinicID", SqlDbType.UniqueIdentifier).Value = New Guid(Row("SkeletonClinicID").ToString)
                    sSQL = BuildSQLLogStringFromCmd(Cmd)
                    ' Execute the Delete and return the RowCount (should be only 1)
                    nRecs = Cmd.ExecuteNonQuery()
                End Using
                mTS.TraceEvent(TraceEventType.Information, 0, System.Reflection.MethodBase.GetCurrentMethod().Name & vbNewLine & sSQL & vbNewLine & "with nRecs Affected:" & nRecs)
            Next

        Catch ex As Exception
            mTS.TraceEvent(TraceEventType.Error, 0, "Exception In " & System.Reflection.MethodBase.GetCurrentMethod().Name & ex.Message & vbNewLine & sSQL)
            Throw
        Finally
            ' Only Close the connection if we are not in a transaction, else leave it open and let the caller close it
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
        Return nRecs

    End Function

    Public Function MIMETO_SkeletonsForSelectedClinicDeleteByClinicID(ByVal sClinicIDBeingDeleted As String) As Integer
        Dim nRecs As Integer = 0
        Dim sSQL As String = ""
        Try
            LogmTSManagerInfo()
            Using Cmd As New SqlCommand("uspMIMETO_SkeletonsForSelectedClinicDeleteByClinicID", DBHelper.DatabaseConnection)
                Cmd.CommandType = CommandType.StoredProcedure
                Cmd.Parameters.Add("@ClinicIDToBeDeleted", SqlDbType.UniqueIdentifier).Value = New Guid(sClinicIDBeingDeleted)
                sSQL = BuildSQLLogStringFromCmd(Cmd)
                ' Execute the Update and return the RowCount (should be only 0 or 1 because key id field
                ' (without TimeStamp Col) is required (or sql WHERE clause design is incorrect))
                nRecs = Cmd.ExecuteNonQuery()
            End Using
            mTS.TraceEvent(TraceEventType.Information, 0, System.Reflection.MethodBase.GetCurrentMethod().Name & vbNewLine & sSQL & vbNewLine & "With nRecs Affected:" & nRecs)
        Catch ex As Exception
            mTS.TraceEvent(TraceEventType.Error, 0, "Exception In " & System.Reflection.MethodBase.GetCurrentMethod().Name & ex.Message & vbNewLine & sSQL)
            Throw
        Finally
            ' Only Close the connection if we are not in a transaction, else leave it open and let the caller close it
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
        Return nRecs
    End Function

    Public Function MIMETO_SkeletonsForSelectedClinicDeleteByAgencyID(ByVal sAgencyIDBeingDeleted As String) As Integer
        Dim nRecs As Integer = 0
        Dim sSQL As String = ""
        Try
            LogmTSManagerInfo()
            Using Cmd As New SqlCommand("uspMIMETO_SkeletonsForSelectedClinicDeleteByAgencyID", DBHelper.DatabaseConnection)
                Cmd.CommandType = CommandType.StoredProcedure
                Cmd.Parameters.Add("@AgencyIDBeingDeleted", SqlDbType.VarChar, 3).Value = sAgencyIDBeingDeleted
                sSQL = BuildSQLLogStringFromCmd(Cmd)
                ' Execute the Update and return the RowCount (should be only 0 or 1 because key id field
                ' (without TimeStamp Col) is required (or sql WHERE clause design is incorrect))
                nRecs = Cmd.ExecuteNonQuery()
            End Using
            mTS.TraceEvent(TraceEventType.Information, 0, System.Reflection.MethodBase.GetCurrentMethod().Name & vbNewLine & sSQL & vbNewLine & "With nRecs Affected:" & nRecs)
        Catch ex As Exception
            mTS.TraceEvent(TraceEventType.Error, 0, "Exception In " & System.Reflection.MethodBase.GetCurrentMethod().Name & ex.Message & vbNewLine & sSQL)
            Throw
        Finally
            ' Only Close the connection if we are not in a transaction, else leave it open and let the caller close it
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
        Return nRecs
    End Function

#Region " MIMETO_DownloadSettings "
    Public Function MIMETO_DownloadSettingsGetAll() As MIMETO_DownloadSettingss
        Try
            LogmTSManagerInfo()
            mTS.TraceEvent(TraceEventType.Information, 0, System.Reflection.MethodBase.GetCurrentMethod().Name)

            Dim map As DRALENIA.BPDS.DataAccess.FieldMappings = Mapping.MIMETO_DownloadSettingsMapping.GetMappings()       ' retrieve the list of mappings
            Dim bos As New MIMETO_DownloadSettingss            ' create a collection of business objects

            DBHelper.Search(map, bos)
            Return bos
        Catch ex As Exception
            mTS.TraceEvent(TraceEventType.Error, 0, "Exception In " & System.Reflection.MethodBase.GetCurrentMethod().Name & ex.Message)
            Throw
        Finally
            ' Only Close the connection if we are not in a transaction, else leave it open and let the caller close it
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function
    Public Function MIMETO_DownloadSettingsLoadByID(ByVal nID As Integer) As MIMETO_DownloadSettings
        Try
            LogmTSManagerInfo()
            mTS.TraceEvent(TraceEventType.Information, 0, System.Reflection.MethodBase.GetCurrentMethod().Name)
            Dim BO As New MIMETO_DownloadSettings
            BO.DownloadSettingsID = nID                 ' assign params to BO
            DBHelper.Load(BO)                           ' load the BO
            Return BO
        Catch ex As Exception
            mTS.TraceEvent(TraceEventType.Error, 0, "Exception In " & System.Reflection.MethodBase.GetCurrentMethod().Name & ex.Message)
            Throw
        Finally
            ' Only Close the connection if we are not in a transaction, else leave it open and let the caller close it
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function
    Public Function MIMETO_DownloadSettingsSave(ByVal pBONewMIMETO_DownloadSettings As MIMETO_DownloadSettings) As Integer
        Dim nRecs As Integer = 0
        Try
            LogmTSManagerInfo()
            mTS.TraceInformation(System.Reflection.MethodBase.GetCurrentMethod().Name & " Begin. DownloadSettingsID/Desc:{0}/{1}", pBONewMIMETO_DownloadSettings.DownloadSettingsID, pBONewMIMETO_DownloadSettings.Description)

            Dim BOOldMIMETO_DownloadSettings As MIMETO_DownloadSettings = Nothing
            ' Old settings are loaded only for an existing record (ID above 0) and before
            ' BeginTrans. They reflect the committed values that Compare2 diffs against; a new
            ' record has nothing to compare with.
            If pBONewMIMETO_DownloadSettings.DownloadSettingsID > 0 Then
                BOOldMIMETO_DownloadSettings = MIMETO_DownloadSettingsLoadByID(pBONewMIMETO_DownloadSettings.DownloadSettingsID)
            End If

            DBHelper.BeginTrans()
            DBHelper.Save(pBONewMIMETO_DownloadSettings)           ' basically a wrapper to  update/insert
            ' After Save, DownloadSettingsID holds the saved record's ID, so the method returns
            ' that ID, not a row count.
            nRecs = pBONewMIMETO_DownloadSettings.DownloadSettingsID

            If BOOldMIMETO_DownloadSettings IsNot Nothing Then

                ' This is reached only for an existing record, since a new one has no old settings
                ' to compare.
                mTS.TraceInformation("Beginning Preload Table SP Processing, nDownloadsettingsID:{0}", pBONewMIMETO_DownloadSettings.DownloadSettingsID)
                Dim ACMPTDU As New PreloadTableDataUpdatesNeeded
                ' Compare2 sets the change flags from the differences between the new and old
                ' settings. Only flags that turned true lead to a preload refresh.
                ACMPTDU.Compare2(pBONewMIMETO_DownloadSettings, BOOldMIMETO_DownloadSettings)
                If ACMPTDU.ChangeListHasTrueValues Then
                    Dim DTClinicsAndDWS As DataTable = MIMETO_ClinicsAndDownloadSettingsGetAllUserView()
                    For Each Row As DataRow In DTClinicsAndDWS.Rows
                        ' FixNullInt turns a clinic with no settings into 0. That never matches,
                        ' because this branch only runs for saved IDs above 0.
                        If FixNullInt(Row("DownloadSettingsID")) = pBONewMIMETO_DownloadSettings.DownloadSettingsID Then
                            ACMPTDU.AddClinicID(Row("MimetoClinicId").ToString)
                        End If
                    Next
                    ' Settings that no clinic uses change nothing in the preload tables, so SP1 is
                    ' skipped.
                    If ACMPTDU.MIMETOClinicIDList.Count > 0 Then
                        ProcessMIMETOPreloadTableDataUpdates(ACMPTDU.GetChangeListForSP)
                    Else
                        mTS.TraceInformation("No PreloadTableDataUpdatesNeeded, No Clinics With This Download Settings ID")
                    End If
                Else
                    mTS.TraceInformation("No PreloadTableDataUpdatesNeeded, ChangeListHasTrueValues=False")
                End If
            Else
                mTS.TraceInformation("Skipped PreloadTableDataUpdates Processing, New Download Settings.")
            End If
            DBHelper.CommitTrans()

        Catch ex As Exception
            ' A failure in Save, the user-view read or SP1 rolls back the settings change too, so
            ' saved settings and preload data stay in step.
            DBHelper.RollbackTrans()
            mTS.TraceEvent(TraceEventType.Error, 0, "Exception In " & System.Reflection.MethodBase.GetCurrentMethod().Name & ex.Message)
            Throw
        Finally
            ' Only Close the connection if we are not in a transaction, else leave it open and let the caller close it
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
            mTS.TraceInformation(System.Reflection.MethodBase.GetCurrentMethod().Name & " End")
        End Try
        Return nRecs
    End Function


    ''' <summary>
    ''' Runs the preload refresh for one change list. It returns -2 for a malformed list, otherwise
    ''' the rows reported by SP1. It is called from inside open transactions, so it leaves the
    ''' connection open whenever one is active.
    ''' </summary>
    Public Function ProcessMIMETOPreloadTableDataUpdates(ByVal sChangeList As String) As Integer
        'Simplified processing of the PreloadTableDataUpdates table.
        'Called from MIMETO_SkeletonsForSelectedClinicInsert, MIMETO_ClinicsUpdateSingle and MIMETO_DownloadSettingsSave
        Dim sSQL As String = ""
        ' The timeout is captured before the Try so the Finally can always put it back, whether
        ' SP1 succeeds or throws.
        Dim nOrgTimeOut As Integer = DBHelper.ExecutionTimeOut      '  60 Seconds At Last Check
        Try
            LogmTSManagerInfo()
            mTS.TraceInformation(System.Reflection.MethodBase.GetCurrentMethod().Name & " w/sChangeList:{0}", sChangeList)

            mTS.TraceInformation("Validating sClinicList Parameter...")

            mTS.TraceInformation("Validating sChangeList Parameter...")
            Dim sChangeParms() As String = Split(sChangeList, ",")
            mTS.TraceInformation("sChangeList.Count:{0}", sChangeParms.Count)

            ' The change list must split into exactly 7 comma-separated flags, one per VarChar(1)
            ' parameter below, for example "1,0,0,0,0,0,0". Any other count logs a warning and
            ' returns -2 without touching the database.
            If sChangeParms.Count <> 7 Then
                mTS.TraceEvent(TraceEventType.Warning, 0, "WARNING: ProcessMIMETOPreloadTableDataUpdates! Skipping! Invalid sChangeList Count!!!")
                Return -2
            End If

            Dim nRecs As Integer = 0
            Dim nRecsTotal As Integer = 0

            'sp1: 1st SP to execute. Calls 6 other SPs from within the SP1. 
            mTS.TraceInformation("Beginning SP1 Exec @ {0}", Now)
            ' SP1 runs six other procedures internally. Both the helper and this command get 900
            ' seconds, since the usual timeout is too short for that chain.
            DBHelper.ExecutionTimeOut = 900 'Have to increase b/c all SP's ran from SP1.
            ' The command enlists in DBHelper.Transaction, so the preload refresh commits or rolls
            ' back together with whatever the caller started. When there is no transaction, it
            ' runs on its own.
            Using Cmd As New SqlCommand("uspMIMETOUpdatePreloadTableData", DBHelper.DatabaseConnection, DBHelper.Transaction)
                Cmd.CommandType = CommandType.StoredProcedure
                Cmd.CommandTimeout = 900
                Cmd.Parameters.Add("@IncludeImagesForMIMETOClinicsChanged", SqlDbType.VarChar, 1).Value = sChangeParms(0)
                Cmd.Parameters.Add("@IncludeImagesForSkeletonClinicsChanged", SqlDbType.VarChar, 1).Value = sChangeParms(1)
                Cmd.Parameters.Add("@AlertsChanged", SqlDbType.VarChar, 1).Value = sChangeParms(2)
                Cmd.Parameters.Add("@CertHistoryNumberOfCertificationsChanged", SqlDbType.VarChar, 1).Value = sChangeParms(3)
                Cmd.Parameters.Add("@HouseholdHistoryChanged", SqlDbType.VarChar, 1).Value = sChangeParms(4)
                Cmd.Parameters.Add("@TransferHistoryChanged", SqlDbType.VarChar, 1).Value = sChangeParms(5)
                Cmd.Parameters.Add("@BenefitHistoryLastXCertificationsChanged", SqlDbType.VarChar, 1).Value = sChangeParms(6)

                sSQL = BuildSQLLogStringFromCmd(Cmd)
                nRecs = Cmd.ExecuteNonQuery()
            End Using
            mTS.TraceInformation("SP1 SQL:" & sSQL & vbNewLine & "With nRecs Affected:" & nRecs)
            mTS.TraceInformation("End SP1 Exec @ {0}", Now)

            nRecsTotal += nRecs
            Return nRecsTotal
        Catch ex As Exception
            mTS.TraceEvent(TraceEventType.Error, 0, "Exception @ {0} In " & System.Reflection.MethodBase.GetCurrentMethod().Name & ex.Message & vbNewLine & sSQL, Now)
            Throw
        Finally
            ' The timeout is restored on both the success and the exception path, so later
            ' commands on this helper do not inherit 900 seconds.
            DBHelper.ExecutionTimeOut = nOrgTimeOut     ' 60 secs
            ' Only Close the connection if we are not in a transaction, else leave it open and let the caller close it
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Looks for another record with the same Description, skipping nExcludeID. When editing, pass
    ''' the record's own ID so it does not match itself.
    ''' </summary>
    Public Function MIMETO_DownloadSettingsCheckDescriptionAreadyInDatabase(ByVal sDescription As String, ByVal nExcludeID As Integer) As Boolean
        Dim bExists As Boolean = False
        Dim sSQL As String = ""
        Try
            LogmTSManagerInfo()
            Dim BOs As New MIMETO_DownloadSettingss
            Dim Filters As New Filters()
            Filters.Add(New Filter("Description", sDescription))
            Filters.Add(New Filter("DownloadSettingsID", OperatorType.NotEqual, nExcludeID))
            DBHelper.Search(Mapping.MIMETO_DownloadSettingsMapping.GetMappings(), BOs, Filters)
            Filters = Nothing

            If BOs.Count > 0 Then
                bExists = True
            End If

        Catch ex As Exception
            mTS.TraceEvent(TraceEventType.Error, 0, "Exception In " & System.Reflection.MethodBase.GetCurrentMethod().Name & ex.Message & vbNewLine & sSQL)
            Throw
        Finally
            ' Only Close the connection if we are not in a transaction, else leave it open and let the caller close it
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
        Return bExists
    End Function


    Public Function MIMETO_DownloadSettingsCheckIDCanBeDeleted(ByVal nIDToTest As Integer) As Boolean
        Dim bCanDelete As Boolean = False
        Dim sSQL As String = ""
        Try
            LogmTSManagerInfo()
            Using Cmd As New SqlCommand("uspMIMETO_ClinicDownloadSettingsGetCountByDownloadSettingsID", DBHelper.DatabaseConnection)
                Cmd.CommandType = CommandType.StoredProcedure
                Cmd.Parameters.Add("@DownloadSettingsID", SqlDbType.Int).Value = nIDToTest
                sSQL = BuildSQLLogStringFromCmd(Cmd)

                Dim nRecs As Integer = 0
                ' A query with no rows gives Nothing, and CInt(Nothing) is 0, so that case counts
                ' as deletable. A DBNull result would make CInt throw.
                nRecs = CInt(Cmd.ExecuteScalar())
                If nRecs = 0 Then
                    bCanDelete = True
                End If
                sSQL &= " FK Records In MIMETO_ClinicDownloadSettings: " & nRecs

            End Using
            mTS.TraceEvent(TraceEventType.Information, 0, System.Reflection.MethodBase.GetCurrentMethod().Name & vbNewLine & sSQL)
        Catch ex As Exception
            mTS.TraceEvent(TraceEventType.Error, 0, "Exception In " & System.Reflection.MethodBase.GetCurrentMethod().Name & ex.Message & vbNewLine & sSQL)
            Throw
        Finally
            ' Only Close the connection if we are not in a transaction, else leave it open and let the caller close it
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
        Return bCanDelete
    End Function

    Public Function MIMETO_DownloadSettingsDelete(ByVal MIMETO_DownloadSettings As MIMETO_DownloadSettings) As Boolean
        ' DeleteBO either returns True or rethrows, so a False result never comes back from here.
        Return DeleteBO(MIMETO_DownloadSettings)               ' for DeleteBO
    End Function

#End Region

    Public Function MIMETO_ClinicsAndDownloadSettingsGetAllUserView() As DataTable
        Dim DT As DataTable

        Dim sSQL As String = ""
        DT = New DataTable("MIMETO_ClinicsAndDownloadSettingsGetAllUserView", "nsMIMETO_ClinicsAndDownloadSettingsGetAllUserView")
        Try
            LogmTSManagerInfo()
            ' This command sets DBHelper.Transaction because MIMETO_DownloadSettingsSave calls this
            ' method while its transaction is open. SqlClient refuses a command on that connection
            ' unless the command is enlisted.
            Using Cmd As New SqlCommand("uspMIMETO_ClinicsAndDownloadSettingsGetAllUserView", DBHelper.DatabaseConnection, DBHelper.Transaction)
                Cmd.CommandType = CommandType.StoredProcedure                 ' set command type to Stored Procedure
                sSQL = BuildSQLLogStringFromCmd(Cmd)
                Using Adp As New SqlDataAdapter(Cmd)
                    Adp.Fill(DT)
                End Using
            End Using
            mTS.TraceEvent(TraceEventType.Information, 0, System.Reflection.MethodBase.GetCurrentMethod().Name & vbNewLine & sSQL & vbNewLine & "DT.Rows.Count:" & DT.Rows.Count)
        Catch ex As Exception
            mTS.TraceEvent(TraceEventType.Error, 0, "Exception In " & System.Reflection.MethodBase.GetCurrentMethod().Name & ex.Message & vbNewLine & sSQL)
            Throw
        Finally
            ' Only Close the connection if we are not in a transaction, else leave it open and let the caller close it
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

        Return DT                          ' return data to user 

    End Function

#Region " MIMETO_ClinicDownloadSettings "
    Public Function MIMETO_ClinicDownloadSettingsGetAll() As DataTable

        Dim DT As New DataTable("MIMETO_ClinicDownloadSettingsGetAll", "nsMIMETO_ClinicDownloadSettingsGetAll")
        Dim sSQL As String = ""

        Try
            LogmTSManagerInfo()

            'sp1: SP to get all for MIMETO_Clinic. 
            Using Cmd As New SqlCommand("uspMIMETO_ClinicDownloadSettingsGetAll", DBHelper.DatabaseConnection)
                Cmd.CommandType = CommandType.StoredProcedure

                sSQL = BuildSQLLogStringFromCmd(Cmd)
                Using Adp As New SqlDataAdapter(Cmd)
                    Adp.Fill(DT)
                End Using
            End Using
            mTS.TraceEvent(TraceEventType.Information, 0, System.Reflection.MethodBase.GetCurrentMethod().Name & vbNewLine & sSQL & vbNewLine & "DT.Rows.Count:" & DT.Rows.Count)

        Catch ex As Exception
            mTS.TraceEvent(TraceEventType.Error, 0, "Exception In " & System.Reflection.MethodBase.GetCurrentMethod().Name & ex.Message & vbNewLine & sSQL)
            Throw
        Finally
            ' Only Close the connection if we are not in a transaction, else leave it open and let the caller close it
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

        Return DT

    End Function
    ''' <summary>
    ''' Changing which settings a clinic uses does not call ProcessMIMETOPreloadTableDataUpdates in
    ''' this method.
    ''' </summary>
    Public Function MIMETO_ClinicDownloadSettingsUpdate(ByVal oDtl As MIMETO_ClinicDownloadSettings) As Integer    ' pass data object
        Dim nRecs As Integer = 0
        Dim sSQL As String = ""
        Try
            LogmTSManagerInfo()
            Using Cmd As New SqlCommand("uspMIMETO_ClinicDownloadSettingsUpdate", DBHelper.DatabaseConnection)
                Cmd.CommandType = CommandType.StoredProcedure
                Cmd.Parameters.Add("@DownloadSettingsID", SqlDbType.Int).Value = oDtl.DownloadSettingsID
                Cmd.Parameters.Add("@ModifyUserID", SqlDbType.VarChar, 20).Value = DBHelper.User
                Cmd.Parameters.Add("@ModifyDtTm", SqlDbType.DateTime).Value = Date.Now
                Cmd.Parameters.Add("@MimetoClinicId", SqlDbType.UniqueIdentifier).Value = New Guid(oDtl.MimetoClinicID)
                sSQL = BuildSQLLogStringFromCmd(Cmd)

                ' Execute the Update and return the RowCount (should be only 0 or 1 because key id field
                ' (without TimeStamp Col) is required (or sql WHERE clause design is incorrect))
                nRecs = Cmd.ExecuteNonQuery()

            End Using
            mTS.TraceEvent(TraceEventType.Information, 0, System.Reflection.MethodBase.GetCurrentMethod().Name & vbNewLine & sSQL & vbNewLine & "with nRecs Affected:" & nRecs)
        Catch ex As Exception
            mTS.TraceEvent(TraceEventType.Error, 0, "Exception In " & System.Reflection.MethodBase.GetCurrentMethod().Name & ex.Message & vbNewLine & sSQL)
            Throw
        Finally
            ' Only Close the connection if we are not in a transaction, else leave it open and let the caller close it
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
        Return nRecs
    End Function
    ''' <summary>
    ''' Same pattern as MIMETO_ClinicsInsert: the command enlists in pDBHelper's transaction, and
    ''' pDBHelper's connection is closed only when it has none.
    ''' </summary>
    Public Function MIMETO_ClinicDownloadSettingsInsert(ByVal oDtl As MIMETO_ClinicDownloadSettings, ByVal pDBHelper As DRALENIA.BPDS.DataAccess.DBHelper) As Integer
        Dim nRecs As Integer = 0
        Dim sSQL As String = ""
        Try
            LogmTSManagerInfo()
            Using Cmd As New SqlCommand("uspMIMETO_ClinicDownloadSettingsInsert", pDBHelper.DatabaseConnection, pDBHelper.Transaction)
                Cmd.CommandType = CommandType.StoredProcedure
                Cmd.Parameters.Add("@MimetoClinicId", SqlDbType.UniqueIdentifier).Value = New Guid(oDtl.MimetoClinicID)
                Cmd.Parameters.Add("@DownloadSettingsID", SqlDbType.Int).Value = oDtl.DownloadSettingsID
                Cmd.Parameters.Add("@CreateUserID", SqlDbType.VarChar, 20).Value = DBHelper.User
                Cmd.Parameters.Add("@CreateDtTm", SqlDbType.DateTime).Value = Date.Now
                Cmd.Parameters.Add("@ModifyUserID", SqlDbType.VarChar, 20).Value = DBHelper.User
                Cmd.Parameters.Add("@ModifyDtTm", SqlDbType.DateTime).Value = Date.Now

                sSQL = BuildSQLLogStringFromCmd(Cmd)
                ' Execute the Insert and return the RowCount (should be only 1)
                nRecs = Cmd.ExecuteNonQuery()
            End Using
            mTS.TraceEvent(TraceEventType.Information, 0, System.Reflection.MethodBase.GetCurrentMethod().Name & vbNewLine & sSQL & vbNewLine & "with nRecs Affected:" & nRecs)
        Catch ex As Exception
            mTS.TraceEvent(TraceEventType.Error, 0, "Exception In " & System.Reflection.MethodBase.GetCurrentMethod().Name & ex.Message & vbNewLine & sSQL)
            Throw
        Finally
            ' Only Close the connection if we are not in a transaction, else leave it open and let the caller close it
            If Not pDBHelper.inTransaction AndAlso pDBHelper.DatabaseConnection.State = ConnectionState.Open Then
                pDBHelper.DatabaseConnection.Close()
            End If
        End Try
        Return nRecs
    End Function
    Public Function MIMETO_ClinicDownloadSettingsDeleteByMIMETOClinicID(ByVal sMIMETOClinicID As String) As Integer    ' parameters to identify object to be deleted
        Dim nRecs As Integer = 0
        Dim sSQL As String = ""
        Try
            LogmTSManagerInfo()
            Using Cmd As New SqlCommand("uspMIMETO_ClinicDownloadSettingsDeleteByMIMETOClinicID", DBHelper.DatabaseConnection)
                Cmd.CommandType = CommandType.StoredProcedure
                Cmd.Parameters.Add("@MimetoClinicId", SqlDbType.UniqueIdentifier).Value = New Guid(sMIMETOClinicID)
                sSQL = BuildSQLLogStringFromCmd(Cmd)
                ' Execute the Update and return the RowCount (should be only 0 or 1 because key id field
                ' (without TimeStamp Col) is required (or sql WHERE clause design is incorrect))
                nRecs = Cmd.ExecuteNonQuery()
            End Using
            mTS.TraceEvent(TraceEventType.Information, 0, System.Reflection.MethodBase.GetCurrentMethod().Name & vbNewLine & sSQL & vbNewLine & "With nRecs Affected:" & nRecs)
        Catch ex As Exception
            mTS.TraceEvent(TraceEventType.Error, 0, "Exception In " & System.Reflection.MethodBase.GetCurrentMethod().Name & ex.Message & vbNewLine & sSQL)
            Throw
        Finally
            ' Only Close the connection if we are not in a transaction, else leave it open and let the caller close it
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
        Return nRecs
    End Function

    Public Function MIMETO_ClinicDownloadSettingsDeleteByAgencyID(ByVal sAgencyIDBeingDeleted As String) As Integer    ' parameters to identify object to be deleted
        Dim nRecs As Integer = 0
        Dim sSQL As String = ""
        Try
            LogmTSManagerInfo()
            Using Cmd As New SqlCommand("uspMIMETO_ClinicDownloadSettingsDeleteByAgencyID", DBHelper.DatabaseConnection)
                Cmd.CommandType = CommandType.StoredProcedure
                Cmd.Parameters.Add("@AgencyIDBeingDeleted", SqlDbType.VarChar, 3).Value = sAgencyIDBeingDeleted
                sSQL = BuildSQLLogStringFromCmd(Cmd)
                ' Execute the Update and return the RowCount (should be only 0 or 1 because key id field
                ' (without TimeStamp Col) is required (or sql WHERE clause design is incorrect))
                nRecs = Cmd.ExecuteNonQuery()
            End Using
            mTS.TraceEvent(TraceEventType.Information, 0, System.Reflection.MethodBase.GetCurrentMethod().Name & vbNewLine & sSQL & vbNewLine & "With nRecs Affected:" & nRecs)
        Catch ex As Exception
            mTS.TraceEvent(TraceEventType.Error, 0, "Exception In " & System.Reflection.MethodBase.GetCurrentMethod().Name & ex.Message & vbNewLine & sSQL)
            Throw
        Finally
            ' Only Close the connection if we are not in a transaction, else leave it open and let the caller close it
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
        Return nRecs
    End Function
#End Region

#Region " Checkout "
    ''' <summary>
    ''' nTopRecs limits how many of the most recent checkouts for this address are returned.
    ''' </summary>
    Public Function CheckoutGetLastByMACAddress(ByVal sMACAddress As String, ByVal nTopRecs As Integer) As Checkouts
        Dim sSQL As String = ""

        Dim BOs As New Checkouts            ' alter - to return list of business object

        Try
            LogmTSManagerInfo()
            Dim DT As New DataTable("CheckoutGetLastByMACAddress", "nsCheckoutGetLastByMACAddress")
            Using Cmd As New SqlCommand("uspCheckoutGetLastByMACAddress", DBHelper.DatabaseConnection)
                Cmd.CommandType = CommandType.StoredProcedure
                Cmd.Parameters.Add("@TopRecs", SqlDbType.Int).Value = nTopRecs
                Cmd.Parameters.Add("@MACAddress", SqlDbType.VarChar, 100).Value = sMACAddress

                sSQL = BuildSQLLogStringFromCmd(Cmd)
                Using Adp As New SqlDataAdapter(Cmd)
                    Adp.Fill(DT)
                End Using
            End Using
            mTS.TraceEvent(TraceEventType.Information, 0, System.Reflection.MethodBase.GetCurrentMethod().Name & vbNewLine & sSQL & vbNewLine & "DT.Rows.Count:" & DT.Rows.Count)

            For Each row As DataRow In DT.Rows
                Dim BO As New Checkout()         ' add instance
                AssignDataRowToBO(BO, row)
                BOs.Add(BO)                          ' alter to add instance to collection
            Next
        Catch ex As Exception
            mTS.TraceEvent(TraceEventType.Error, 0, "Exception In " & System.Reflection.MethodBase.GetCurrentMethod().Name & ex.Message & vbNewLine & sSQL)
            Throw
        Finally
            ' Only Close the connection if we are not in a transaction, else leave it open and let the caller close it
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
        Return BOs                          ' alter to return collection

    End Function

    Public Function CheckoutGetLastByMachineName(ByVal sMachineName As String, ByVal nTopRecs As Integer) As Checkouts

        Dim sSQL As String = ""

        Dim BOs As New Checkouts            ' alter - to return list of business object

        Try
            LogmTSManagerInfo()
            Dim DT As New DataTable("CheckoutGetLastByMachineName", "nsCheckoutGetLastByMachineName")
            Using Cmd As New SqlCommand("uspCheckoutGetLastByMachineName", DBHelper.DatabaseConnection)
                Cmd.CommandType = CommandType.StoredProcedure
                Cmd.Parameters.Add("@TopRecs", SqlDbType.Int).Value = nTopRecs
                Cmd.Parameters.Add("@MachineName", SqlDbType.VarChar, 50).Value = sMachineName
                sSQL = BuildSQLLogStringFromCmd(Cmd)
                Using Adp As New SqlDataAdapter(Cmd)
                    Adp.Fill(DT)
                End Using
            End Using
            mTS.TraceEvent(TraceEventType.Information, 0, System.Reflection.MethodBase.GetCurrentMethod().Name & vbNewLine & sSQL & vbNewLine & "DT.Rows.Count:" & DT.Rows.Count)

            For Each row As DataRow In DT.Rows
                Dim BO As New Checkout()         ' add instance
                AssignDataRowToBO(BO, row)
                BOs.Add(BO)                          ' alter to add instance to collection
            Next
        Catch ex As Exception
            mTS.TraceEvent(TraceEventType.Error, 0, "Exception In " & System.Reflection.MethodBase.GetCurrentMethod().Name & ex.Message & vbNewLine & sSQL)
            Throw
        Finally
            ' Only Close the connection if we are not in a transaction, else leave it open and let the caller close it
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
        Return BOs                          ' alter to return collection
    End Function

    ''' <summary>
    ''' Machine name and all user IDs are upper-cased, so comparisons against other upper-case IDs
    ''' do not depend on case.
    ''' </summary>
    Private Sub AssignDataRowToBO(ByVal pBO As Checkout, ByVal row As DataRow)

        With pBO     ' notice: WITH keyword
            .ID = FixNullInt(row("ID"))          ' int field
            .MachineName = FixNullString(row("MachineName").ToString).ToUpper
            .CheckOutStart = FixNullDate(row("CheckOutStart"))          ' date field
            .CheckOutFinish = FixNullDate(row("CheckOutFinish"))          ' date field
            .CheckOutByAppUserID = FixNullString(row("CheckOutByAppUserID").ToString).ToUpper
            .CheckInStart = FixNullDate(row("CheckInStart"))          ' date field
            .CheckInFinish = FixNullDate(row("CheckInFinish"))          ' date field
            .CheckInByAppUserID = FixNullString(row("CheckInByAppUserID").ToString).ToUpper
            .CreatedDate = FixNullDate(row("CreatedDate"))          ' date field
            .CreatedByAppUserID = FixNullString(row("CreatedByAppUserID").ToString).ToUpper
            .ModifyDtTm = FixNullDate(row("ModifyDtTm"))          ' date field
            .LastModifiedByAppUserID = FixNullString(row("LastModifiedByAppUserID").ToString).ToUpper

        End With        ' notice: END WITH
    End Sub

    Public Function CheckoutMachineList(ByVal pDT As DataTable) As DataSet

        Dim sSQL As String = ""

        Dim ds As New DataSet           ' add dataset

        Try
            LogmTSManagerInfo()

            Using Cmd As New SqlCommand("uspCheckoutMachineList", DBHelper.DatabaseConnection)
                Cmd.CommandType = CommandType.StoredProcedure
                For Each dr As DataRow In pDT.Rows
                    ' Parameter names are matched without regard to case by upper-casing both
                    ' sides. Unknown names are ignored, and a name that is not listed is simply
                    ' not sent.
                    Dim sTemp As String = dr.Item("Parameter").ToString().ToUpper
                    If sTemp = "BeginDate".ToUpper() Then
                        ' CDate parses the text with the current culture, so the caller must
                        ' format dates to suit it.
                        Cmd.Parameters.Add("@pBeginDate", SqlDbType.DateTime).Value = CDate(dr.Item("Value").ToString())
                    ElseIf sTemp = "EndDate".ToUpper() Then
                        Cmd.Parameters.Add("@pEndDate", SqlDbType.DateTime).Value = CDate(dr.Item("Value").ToString())
                    ElseIf sTemp = "ClinicID".ToUpper() Then
                        Cmd.Parameters.Add("@pClinicID", SqlDbType.UniqueIdentifier).Value = New Guid(dr.Item("Value").ToString())
                    End If
                Next

                sSQL = BuildSQLLogStringFromCmd(Cmd)

                Using Adp As New SqlDataAdapter(Cmd)
                    Adp.Fill(ds)    ' add dataset
                End Using
                ' Fill names the first result set "Table". It is renamed here so callers can find
                ' it by name.
                ds.Tables(0).TableName = "CheckoutMachineList"
            End Using
            mTS.TraceEvent(TraceEventType.Information, 0, System.Reflection.MethodBase.GetCurrentMethod().Name & vbNewLine & "dtRows:" & ds.Tables(0).Rows.Count & vbNewLine & sSQL)

        Catch ex As Exception
            mTS.TraceEvent(TraceEventType.Error, 0, "Exception In " & System.Reflection.MethodBase.GetCurrentMethod().Name & ex.Message & vbNewLine & sSQL)
            Throw
        Finally
            ' Only Close the connection if we are not in a transaction, else leave it open and let the caller close it
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
        Return ds

    End Function
    ''' <summary>
    ''' DBHelper.User is recorded as the user who checked the machine back in.
    ''' </summary>
    Public Function DataSyncForceCheckIn(ByVal nCheckoutID As Integer) As Integer
        Dim nRecs As Integer
        Dim sSQL As String = ""
        nRecs = 0
        Try

            LogmTSManagerInfo()

            Using Cmd As New SqlCommand("uspDataSyncForceCheckIn", DBHelper.DatabaseConnection)
                Cmd.CommandType = CommandType.StoredProcedure
                Cmd.Parameters.Add("@CheckOutID", SqlDbType.Int).Value = nCheckoutID
                Cmd.Parameters.Add("@CheckInByAppUserID", SqlDbType.VarChar, 20).Value = DBHelper.User

                sSQL = BuildSQLLogStringFromCmd(Cmd)

                nRecs = Cmd.ExecuteNonQuery()   ' return rowcount from update command
            End Using
            mTS.TraceEvent(TraceEventType.Information, 0, System.Reflection.MethodBase.GetCurrentMethod().Name & vbNewLine & sSQL & vbNewLine & "with nRecs Affected:" & nRecs)
        Catch ex As Exception
            mTS.TraceEvent(TraceEventType.Error, 0, "Exception In " & System.Reflection.MethodBase.GetCurrentMethod().Name & ex.Message & vbNewLine & sSQL)
            Throw
        Finally
            ' Only Close the connection if we are not in a transaction, else leave it open and let the caller close it
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
        Return nRecs
    End Function

#End Region

#Region " Reports "

    Public Function GetOverallMetrics() As MIMETO_OverallMetrics

        Dim sSQL As String = ""
        Dim BOs As New MIMETO_OverallMetrics            ' alter - to return list of business object

        Try
            LogmTSManagerInfo()
            Dim DT As New DataTable("ReportMIMETO_OverallMetrics", "nsReportMIMETO_OverallMetrics")
            Using Cmd As New SqlCommand("uspReportMIMETO_OverallMetrics", DBHelper.DatabaseConnection)
                Cmd.CommandType = CommandType.StoredProcedure

                sSQL = BuildSQLLogStringFromCmd(Cmd)
                Using Adp As New SqlDataAdapter(Cmd)
                    Adp.Fill(DT)
                End Using
            End Using
            mTS.TraceEvent(TraceEventType.Information, 0, System.Reflection.MethodBase.GetCurrentMethod().Name & vbNewLine & sSQL & vbNewLine & "DT.Rows.Count:" & DT.Rows.Count)

            For Each row As DataRow In DT.Rows
                Dim BO As New MIMETO_OverallMetric()         ' add instance
                With BO     ' notice: WITH keyword
                    .MachineName = FixNullString(row("MachineName").ToString)
                    .TypeOfSynchronization = FixNullString(row("TypeOfSynchronization").ToString)
                    ' The nullable helper keeps a NULL start or end as Nothing, so an unfinished
                    ' sync is distinct from a real date.
                    .StartDateTime = FixNullableDate(row("StartDateTime"))
                    .UserID = FixNullString(row("UserID").ToString)
                    .EndDateTime = FixNullableDate(row("EndDateTime"))
                    .ID = FixNullInt(row("ID")) 'int
                    .DataSyncType = FixNullString(row("DataSyncType").ToString)
                    .CreatedDate = FixNullDate(row("CreatedDate")) 'date
                    .RecordVolume = FixNullInt(row("RecordVolume")) 'int
                    .RecordConflicts = FixNullInt(row("RecordConflicts")) 'int
                End With        ' notice: END WITH
                BOs.Add(BO)                          ' alter to add instance to collection
            Next
        Catch ex As Exception
            mTS.TraceEvent(TraceEventType.Error, 0, "Exception In " & System.Reflection.MethodBase.GetCurrentMethod().Name & ex.Message & vbNewLine & sSQL)
            Throw
        Finally
            ' Only Close the connection if we are not in a transaction, else leave it open and let the caller close it
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
        Return BOs

    End Function

    ''' <summary>
    ''' Only the recognised Parameter names are turned into arguments; the rest of pDT is ignored.
    ''' </summary>
    Public Function rptMIMETO002(ByVal pDT As DataTable) As dsReportMIMETO002

        Dim sSQL As String = ""

        Dim ds As New dsReportMIMETO002

        Try
            LogmTSManagerInfo()
            Using Cmd As New SqlCommand("uspReportMIMETO002", DBHelper.DatabaseConnection)
                Cmd.CommandType = CommandType.StoredProcedure
                For Each dr As DataRow In pDT.Rows
                    Dim sTemp As String = dr.Item("Parameter").ToString().ToUpper
                    If sTemp = "BeginDate".ToUpper() Then
                        Cmd.Parameters.Add("@pBeginDate", SqlDbType.DateTime).Value = CDate(dr.Item("Value").ToString())
                    ElseIf sTemp = "EndDate".ToUpper() Then
                        Cmd.Parameters.Add("@pEndDate", SqlDbType.DateTime).Value = CDate(dr.Item("Value").ToString())
                    ElseIf sTemp = "MachineName".ToUpper() Then
                        Cmd.Parameters.Add("@pMachineName", SqlDbType.VarChar).Value = dr.Item("Value").ToString()
                    ElseIf sTemp = "ClinicID".ToUpper() Then
                        ' In this report ClinicID is sent as VarChar(3), while CheckoutMachineList
                        ' sends it as a GUID.
                        Cmd.Parameters.Add("@pClinicID", SqlDbType.VarChar, 3).Value = dr.Item("Value").ToString()
                    ElseIf sTemp = "CheckoutID".ToUpper() Then
                        Cmd.Parameters.Add("@pCheckoutID", SqlDbType.Int).Value = CInt(dr.Item("Value").ToString())
                    ElseIf sTemp = "DataSyncType".ToUpper() Then
                        Cmd.Parameters.Add("@pDataSyncType", SqlDbType.VarChar).Value = dr.Item("Value").ToString()
                    End If
                Next

                sSQL = BuildSQLLogStringFromCmd(Cmd)

                Using Adp As New SqlDataAdapter(Cmd)
                    ' Result sets are mapped by position. The procedure must return them in this
                    ' order, or rows land in the wrong typed table.
                    Adp.TableMappings.Add("Table", "ClinicCheckout")
                    Adp.TableMappings.Add("Table1", "OverallDataSyncMetrics")
                    Adp.TableMappings.Add("Table2", "SynchronizationConflicts")
                    Adp.TableMappings.Add("Table3", "SynchronizationStatistics")
                    Adp.TableMappings.Add("Table4", "SynchronizationUniqueConstraintConflicts")
                    Adp.Fill(ds)
                End Using
            End Using
            mTS.TraceEvent(TraceEventType.Information, 0, System.Reflection.MethodBase.GetCurrentMethod().Name & vbNewLine & sSQL)

            Return ds

        Catch ex As Exception
            mTS.TraceEvent(TraceEventType.Error, 0, "Exception In " & System.Reflection.MethodBase.GetCurrentMethod().Name & ex.Message & vbNewLine & sSQL)
            Throw
        Finally
            ' Only Close the connection if we are not in a transaction, else leave it open and let the caller close it
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Only BeginDate and EndDate are read from pDT; other rows are ignored.
    ''' </summary>
    Public Function rptMIMETO003(ByVal pDT As DataTable) As dsOverallDataSyncMetrics
        Dim sSQL As String = ""

        Dim ds As New dsOverallDataSyncMetrics

        Try
            LogmTSManagerInfo()
            Using Cmd As New SqlCommand("uspReportMIMETO003", DBHelper.DatabaseConnection)
                Cmd.CommandType = CommandType.StoredProcedure
                For Each dr As DataRow In pDT.Rows
                    Dim sTemp As String = dr.Item("Parameter").ToString().ToUpper
                    If sTemp = "BeginDate".ToUpper() Then
                        Cmd.Parameters.Add("@pBeginDate", SqlDbType.DateTime).Value = CDate(dr.Item("Value").ToString())
                    ElseIf sTemp = "EndDate".ToUpper() Then
                        Cmd.Parameters.Add("@pEndDate", SqlDbType.DateTime).Value = CDate(dr.Item("Value").ToString())
                    End If
                Next

                sSQL = BuildSQLLogStringFromCmd(Cmd)
                ' Execute the Stored Proc and fill the DataSet 
                Using Adp As New SqlDataAdapter(Cmd)
                    Adp.TableMappings.Add("Table", "OverallDataSyncMetrics")
                    Adp.Fill(ds)
                End Using

            End Using
            mTS.TraceEvent(TraceEventType.Information, 0, System.Reflection.MethodBase.GetCurrentMethod().Name & vbNewLine & sSQL)

            Return ds

        Catch ex As Exception
            mTS.TraceEvent(TraceEventType.Error, 0, "Exception In " & System.Reflection.MethodBase.GetCurrentMethod().Name & ex.Message & vbNewLine & sSQL)
            Throw
        Finally
            ' Only Close the connection if we are not in a transaction, else leave it open and let the caller close it
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    Public Function GetAllDSHistory(ByVal AgencyId As String) As DataSet
        Dim ds As New DataSet
        Dim sSQL As New StringBuilder

        ' This is the one query here built as inline SQL rather than a stored procedure. AgencyId
        ' still goes in as a parameter.
        sSQL.Append("SELECT * FROM DataSyncHistory ")
        sSQL.Append("WHERE AgencyId = @AgencyId ")
        sSQL.Append("ORDER BY CreateDTTM Desc")
        ' There is no Try/Finally here. When the connection is closed, Fill opens and closes it
        ' itself; an open one is left open.
        Using Cmd As New SqlCommand(sSQL.ToString, DBHelper.DatabaseConnection, DBHelper.Transaction)
            ' A Nothing AgencyId is sent as "", which only matches rows with an empty AgencyId.
            Cmd.Parameters.Add("@AgencyId", SqlDbType.VarChar).Value = If(AgencyId, "")
            Using Adp As New SqlDataAdapter(Cmd)
                Adp.Fill(ds)
            End Using
        End Using
        ' Renamed only when the query returned a result set, so an empty DataSet comes back
        ' unchanged.
        If ds.Tables.Count > 0 Then
            ds.Tables(0).TableName = "DataSyncHistory"
        End If
        Return ds

    End Function

#End Region

#Region "Machine Registration"

    Public Function MIMETO_MachineRegistrationGet(ByVal pDTParms As DataTable) As dsMIMETO_MachineRegistration

        Dim sSQL As String = ""
        Dim ds As New dsMIMETO_MachineRegistration

        Try
            LogmTSManagerInfo()
            Using Cmd As New SqlCommand("uspMIMETO_MachineRegistrationGet", DBHelper.DatabaseConnection)
                Cmd.CommandType = CommandType.StoredProcedure
                For Each dr As DataRow In pDTParms.Rows
                    ' Every row becomes a VarChar parameter named "@" plus its Parameter cell.
                    ' Names and values must match what the procedure declares, because nothing
                    ' here filters them.
                    Cmd.Parameters.Add("@" & dr("Parameter"), SqlDbType.VarChar).Value = dr("Value")
                Next

                sSQL = BuildSQLLogStringFromCmd(Cmd)

                Using Adp As New SqlDataAdapter(Cmd)
                    ' The first unnamed result set is mapped onto the typed dataset's first table,
                    ' so its rows fill that table instead of a new one named "Table".
                    Adp.TableMappings.Add("Table", ds.Tables(0).TableName)
                    Adp.Fill(ds)
                End Using

            End Using
            mTS.TraceEvent(TraceEventType.Information, 0, System.Reflection.MethodBase.GetCurrentMethod().Name & vbNewLine & "dtRows:" & ds.Tables(0).Rows.Count & vbNewLine & sSQL)

        Catch ex As Exception
            mTS.TraceEvent(TraceEventType.Error, 0, "Exception In " & System.Reflection.MethodBase.GetCurrentMethod().Name & ex.Message & vbNewLine & sSQL)
            Throw
        Finally
            ' Only Close the connection if we are not in a transaction, else leave it open and let the caller close it
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

        Return ds

    End Function

    ''' <summary>
    ''' Returns the row count from the approval update, after the caller's parameters and the
    ''' truncated user name are added.
    ''' </summary>
    Public Function MIMETO_MachineRegistrationSetApproved(ByVal pDTParms As DataTable) As Integer
        Dim nRecs As Integer = 0
        Dim sSQL As String = ""
        Try
            LogmTSManagerInfo()
            Using Cmd As New SqlCommand("uspMIMETO_MachineRegistrationSetApproved", DBHelper.DatabaseConnection)
                Cmd.CommandType = CommandType.StoredProcedure
                For Each dr As DataRow In pDTParms.Rows
                    ' The literal text "NULL" is sent as a database NULL; every other value is
                    ' sent as its string form.
                    Cmd.Parameters.Add("@" & dr("Parameter"), SqlDbType.VarChar).Value = IIf(dr("Value").ToString() = "NULL", DBNull.Value, dr("Value").ToString())
                Next
                ' Left keeps the user name within the 20 characters declared for this parameter.
                Cmd.Parameters.Add("@ModifyUserID", SqlDbType.VarChar, 20).Value = Left(DBHelper.User, 20)

                sSQL = BuildSQLLogStringFromCmd(Cmd)
                nRecs = Cmd.ExecuteNonQuery()   ' return rowcount from update command
            End Using
            mTS.TraceEvent(TraceEventType.Information, 0, System.Reflection.MethodBase.GetCurrentMethod().Name & vbNewLine & "nRecs:" & nRecs & vbNewLine & sSQL)
        Catch ex As Exception
            mTS.TraceEvent(TraceEventType.Error, 0, "Exception In " & System.Reflection.MethodBase.GetCurrentMethod().Name & ex.Message & vbNewLine & sSQL)
            Throw
        Finally
            ' Only Close the connection if we are not in a transaction, else leave it open and let the caller close it
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
        Return nRecs

    End Function
#End Region

#Region " Utility "
    Private Function DeleteBO(ByVal pBO As DRALENIA.BPDS.BusinessObject) As Boolean
        ' Delete a single Business Object (to dry up repeated delete code)
        Dim bSuccess As Boolean = False
        Try
            LogmTSManagerInfo()
            mTS.TraceEvent(TraceEventType.Information, 0, System.Reflection.MethodBase.GetCurrentMethod().Name)
            DBHelper.Delete(pBO)
            bSuccess = True
        Catch ex As Exception
            mTS.TraceEvent(TraceEventType.Error, 0, "Exception In " & System.Reflection.MethodBase.GetCurrentMethod().Name & ex.Message)
            Throw
        Finally
            ' Only Close the connection if we are not in a transaction, else leave it open and let the caller close it
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
        ' Reached only when DBHelper.Delete did not throw, so the value returned is always True.
        Return bSuccess
    End Function
    Private Function FixNullString(ByVal o As Object) As String
        ' CStr accepts non-string values and converts them with the current culture.
        If IsDBNull(o) Then Return "" Else Return CStr(o)
    End Function
    Private Function FixNullInt(ByVal o As Object) As Integer
        ' CInt(True) is -1 and CInt of a fractional value rounds, so the result is not always the
        ' column's literal value.
        If IsDBNull(o) Then Return CInt(0) Else Return CInt(o)
    End Function
    Private Function FixNullDate(ByVal o As Object) As Date
        ' Nothing for a Date is Date.MinValue, so a NULL here reads as 1/1/0001 rather than as
        ' missing.
        If IsDBNull(o) Then Return Nothing Else Return CDate(o)
    End Function
    Private Function FixNullableDate(ByVal o As Object) As Nullable(Of Date)
        If IsDBNull(o) Then Return Nothing Else Return CDate(o)
    End Function
    Private Function FixNullGUID(ByVal o As Object) As Guid
        ' Called By Select SQL
        ' The PK is stored in the SQL table as GUID and as string in the business object
        ' So when reading from DB field it needs to be converted to string (using ToString() function)
        If IsDBNull(o) Then Return Nothing
        ' New Guid throws FormatException for text that is not a GUID; a DBNull input returns
        ' Guid.Empty above.
        Dim g As Guid = New Guid(o.ToString())
        Return g
    End Function

#End Region
End Class
