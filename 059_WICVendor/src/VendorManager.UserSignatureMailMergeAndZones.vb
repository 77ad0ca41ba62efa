' Reads and writes vendor data through stored procedures and inline SQL: user signature images,
' mail-merge fields and data, online application parameters, and vendor zones. Every method uses
' the connection and transaction held by the inherited DBHelper. When a transaction is already
' active, most calls join it and leave the connection open; otherwise they close the connection in
' their Finally block. Optional flags are typed as Object so that "not supplied" can be told apart
' from False: a flag is sent only when it actually holds a Boolean, and otherwise the procedure's
' own default applies.
Imports System
Imports System.Data
Imports System.Data.SqlClient

Imports WIC.Common
Imports WIC.Utilities
Imports DRALENIA.BPDS.DataAccess.DBProvider.BPDSSqlDB
Imports System.Drawing

Imports WIC.LocalCache
Imports WIC.Vqs.BusinessObjects
Imports WIC.FoodInstruments

Partial Public Class VendorManager
    Inherits BusinessManagerBase

#Region "User Signature Methods"

#Region "GetUserSignature"
    ''' <summary>
    ''' Returns the signature rows from dbo.uspVendorGetUserSignature, with a 60-second timeout. The
    ''' raw result is passed through DBUtil.TransformDataSet with arguments 0 and True before it is
    ''' returned. Any argument that is left empty or is not a Boolean is simply not sent.
    ''' </summary>
    Public Function GetUserSignature(Optional ByVal pUserIDs As String = Nothing,
                                     Optional pLoadImageData As Object = Nothing,
                                     Optional pUseSingleTableView As Object = Nothing) As DataSet

        Dim dbCommand As SqlCommand = Nothing

        Try
            dbCommand = New SqlCommand("dbo.uspVendorGetUserSignature")
            dbCommand.CommandType = CommandType.StoredProcedure
            dbCommand.CommandTimeout = 60

            ' An empty string is handled the same way as Nothing: @pUserIDs is left off the
            ' command, and the procedure's default governs which users are returned.
            If (pUserIDs IsNot Nothing) AndAlso pUserIDs.Length > 0 Then
                dbCommand.Parameters.Add("@pUserIDs", SqlDbType.VarChar).Value = pUserIDs
            End If

            ' The late-bound And maps a Boolean to a bit. True is -1 in VB, and -1 And 1 = 1.
            ' False becomes 0. A non-Boolean value such as the Integer 1 fails the TypeOf test and
            ' is silently not sent.
            If (pLoadImageData IsNot Nothing) AndAlso TypeOf (pLoadImageData) Is Boolean Then
                dbCommand.Parameters.Add("@pLoadImageData", SqlDbType.Bit).Value = CByte(pLoadImageData And 1)
            End If

            If (pUseSingleTableView IsNot Nothing) AndAlso TypeOf (pUseSingleTableView) Is Boolean Then
                dbCommand.Parameters.Add("@pUseSingleTableView", SqlDbType.Bit).Value = CByte(pUseSingleTableView And 1)
            End If

            ' The dataset and table names sent are the names of the UserSignatures and
            ' UserSignature types. Renaming either class changes the values the procedure
            ' receives.
            dbCommand.Parameters.Add("@pDatasetName", SqlDbType.VarChar).Value = GetType(UserSignatures).Name
            dbCommand.Parameters.Add("@pTableNames", SqlDbType.VarChar).Value = GetType(UserSignature).Name

            ' Both branches make the same call. The only difference is that an active transaction
            ' is attached to the command so the read sees that transaction's uncommitted work.
            If DBHelper.inTransaction Then
                dbCommand.Transaction = DBHelper.Transaction
                Return DBUtil.TransformDataSet(DBUtil.ExecuteDataSet(dbCommand, DBHelper.DatabaseConnection), 0, True)

            Else
                Return DBUtil.TransformDataSet(DBUtil.ExecuteDataSet(dbCommand, DBHelper.DatabaseConnection), 0, True)

            End If

        Catch ex As Exception

            ' Any active transaction is rolled back here, including one started by a caller. A
            ' failure in this read therefore undoes the caller's earlier work too.
            If DBHelper.inTransaction Then DBHelper.RollbackTrans()
            Throw ex

        Finally
            ' While a transaction is active, the connection is left open because the transaction
            ' is bound to it. Closing it would end the caller's transaction.
            If Not DBHelper.inTransaction Then
                If (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then DBHelper.DatabaseConnection.Close()
            End If

            If (dbCommand IsNot Nothing) Then
                dbCommand.Dispose()
                dbCommand = Nothing
            End If

        End Try
    End Function
#End Region

#Region "SaveUserSignature"
    ''' <summary>
    ''' Stores a user's signature bytes and hash through dbo.uspVendorSaveUserSignature. It joins
    ''' the caller's transaction if there is one; otherwise it wraps the single call in its own
    ''' transaction.
    ''' </summary>
    Public Sub SaveUserSignature(ByVal pUserID As String,
                                 Optional pContents As Byte() = Nothing,
                                 Optional pSHA512Hash As Byte() = Nothing,
                                 Optional pModifyUserId As String = Nothing)

        Dim dbCommand As SqlCommand = Nothing

        Try
            dbCommand = New SqlCommand("dbo.uspVendorSaveUserSignature")
            dbCommand.CommandType = CommandType.StoredProcedure
            dbCommand.CommandTimeout = 60

            If (pUserID IsNot Nothing) AndAlso pUserID.Length > 0 Then
                dbCommand.Parameters.Add("@pUserID", SqlDbType.VarChar).Value = pUserID
            End If

            ' Empty byte arrays are treated like Nothing, so @pContents and @pSHA512Hash are
            ' omitted rather than sent as zero-length binary values.
            If (pContents IsNot Nothing) AndAlso pContents.Length > 0 Then
                dbCommand.Parameters.Add("@pContents", SqlDbType.VarBinary).Value = pContents
            End If

            If (pSHA512Hash IsNot Nothing) AndAlso pSHA512Hash.Length > 0 Then
                dbCommand.Parameters.Add("@pSHA512Hash", SqlDbType.VarBinary).Value = pSHA512Hash
            End If

            If (pModifyUserId IsNot Nothing) AndAlso pModifyUserId.Length > 0 Then
                dbCommand.Parameters.Add("@pModifyUserId", SqlDbType.VarChar).Value = pModifyUserId
            End If

            If DBHelper.inTransaction Then
                dbCommand.Transaction = DBHelper.Transaction
                DBUtil.ExecuteNonQuery(dbCommand, DBHelper.DatabaseConnection)

            Else
                ' With no outer transaction, one is started just for this call. It is committed
                ' only after ExecuteNonQuery returns, so a failing procedure leaves nothing
                ' committed.
                dbCommand.Transaction = DBHelper.BeginTrans()
                DBUtil.ExecuteNonQuery(dbCommand, DBHelper.DatabaseConnection)
                DBHelper.CommitTrans()

            End If

        Catch ex As Exception
            ' Whether the transaction was started here or by the caller, a failure rolls it back
            ' before the exception is rethrown.
            If DBHelper.inTransaction Then DBHelper.RollbackTrans()
            Throw ex

        Finally
            If Not DBHelper.inTransaction Then
                If (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then DBHelper.DatabaseConnection.Close()
            End If

            If (dbCommand IsNot Nothing) Then
                dbCommand.Dispose()
                dbCommand = Nothing
            End If

        End Try
    End Sub
#End Region

#Region "GetMailMergeFields"
    ''' <summary>
    ''' Asks dbo.uspVendorGetMailMergeFields for the merge fields a user may use. The
    ''' comma-separated list of table names sent with the request grows with the permission flags.
    ''' No CommandTimeout is set, so the SqlCommand default of 30 seconds applies.
    ''' </summary>
    Public Function GetMailMergeFields(ByVal pUserID As String,
                                       Optional pCanUseOwnSignature As Object = Nothing,
                                       Optional pCanUseOtherSignatures As Object = Nothing,
                                       Optional pCanUseImagesAndLogos As Object = Nothing) As DataSet

        Dim dbCommand As SqlCommand = Nothing
        Dim result As DataSet
        Dim tableNamesStr As String = Nothing
        Dim pCanUseOtherSignaturesValue As Boolean = False
        Dim pCanUseOwnSignatureValue As Boolean = False
        Dim pCanUseImagesAndLogosValue As Boolean = False

        Try
            dbCommand = New SqlCommand("dbo.uspVendorGetMailMergeFields")
            dbCommand.CommandType = CommandType.StoredProcedure

            ' MailMergeFieldItem is always the first name in the list. The other tables are
            ' appended only when the matching flags below are True.
            tableNamesStr = "MailMergeFieldItem"

            If (pUserID IsNot Nothing) AndAlso pUserID.Length > 0 Then
                dbCommand.Parameters.Add("@pUserID", SqlDbType.VarChar).Value = pUserID
            End If

            ' Pass whether the user can use OTHER signatures to get...
            If (pCanUseOtherSignatures IsNot Nothing) AndAlso TypeOf (pCanUseOtherSignatures) Is Boolean Then
                dbCommand.Parameters.Add("@pCanUseOtherSignatures", SqlDbType.Bit).Value = CByte(pCanUseOtherSignatures And 1)
                ' The flag's value is kept in a local Boolean so the table list below can be built
                ' from it. A non-Boolean argument leaves the local at False.
                pCanUseOtherSignaturesValue = pCanUseOtherSignatures
            End If

            ' Pass whether the user can use OWN signature to get...
            If (pCanUseOwnSignature IsNot Nothing) AndAlso TypeOf (pCanUseOwnSignature) Is Boolean Then
                dbCommand.Parameters.Add("@pCanUseOwnSignature", SqlDbType.Bit).Value = CByte(pCanUseOwnSignature And 1)
                pCanUseOwnSignatureValue = pCanUseOwnSignature
            End If

            ' Pass whether the user can use Images and Logos...
            If (pCanUseImagesAndLogos IsNot Nothing) AndAlso TypeOf (pCanUseImagesAndLogos) Is Boolean Then
                dbCommand.Parameters.Add("@pCanUseImagesAndLogos", SqlDbType.Bit).Value = CByte(pCanUseImagesAndLogos And 1)
                pCanUseImagesAndLogosValue = pCanUseImagesAndLogos
            End If

            'If they can get other or their own sig. then get UserSignatures table...
            If pCanUseOtherSignaturesValue OrElse pCanUseOwnSignatureValue Then
                ' For example, own = True, other = False and images = True give
                ' "MailMergeFieldItem,UserSignature,VendorLogo". With no flags passed, the list is
                ' just "MailMergeFieldItem".
                tableNamesStr = tableNamesStr & "," & GetType(UserSignature).Name
            End If

            'If the user can use images and logos then get them...
            If pCanUseImagesAndLogosValue Then
                tableNamesStr = tableNamesStr & "," & "VendorLogo"
            End If

            dbCommand.Parameters.Add("@pDatasetName", SqlDbType.VarChar).Value = "MailMergeFieldItems"
            ' The table names must follow the order in which the procedure returns its result
            ' sets. The dataset name is fixed as "MailMergeFieldItems".
            dbCommand.Parameters.Add("@pTableNames", SqlDbType.VarChar).Value = tableNamesStr

            If DBHelper.inTransaction Then
                dbCommand.Transaction = DBHelper.Transaction
                result = DBUtil.TransformDataSet(DBUtil.ExecuteDataSet(dbCommand, DBHelper.DatabaseConnection), 0, True)

            Else
                result = DBUtil.TransformDataSet(DBUtil.ExecuteDataSet(dbCommand, DBHelper.DatabaseConnection), 0, True)

            End If

        Catch ex As Exception

            If DBHelper.inTransaction Then DBHelper.RollbackTrans()
            Throw ex

        Finally

            If Not DBHelper.inTransaction Then
                If (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then DBHelper.DatabaseConnection.Close()
            End If

            If (dbCommand IsNot Nothing) Then
                dbCommand.Dispose()
                dbCommand = Nothing
            End If

        End Try

        ' result is assigned only inside the Try block. On failure the exception is rethrown
        ' first, so this line is reached only with a filled dataset.
        Return result
    End Function
#End Region

#Region "GetMailMergeData"
    ''' <summary>
    ''' Fetches merge data from dbo.uspVendorGetMailMergeData, filtered by aliases, corporate
    ''' parents or vendors. Each list is passed as one delimited string.
    ''' </summary>
    Public Function GetMailMergeData(Optional ByVal pAliases As String = Nothing,
                                     Optional ByVal pCorporateParentIds As String = Nothing,
                                     Optional ByVal pVendorIds As String = Nothing,
                                     Optional ByVal pOverrideFields As String = Nothing,
                                     Optional ByVal pOverrideFieldValues As String = Nothing,
                                     Optional pUseSingleTableView As Object = Nothing) As DataSet

        Dim dbCommand As SqlCommand = Nothing
        Dim result As DataSet
        Dim tableNamesStr As String = Nothing

        Try
            dbCommand = New SqlCommand("dbo.uspVendorGetMailMergeData")
            dbCommand.CommandType = CommandType.StoredProcedure

            If (pAliases IsNot Nothing AndAlso pAliases.Length > 0) Then
                dbCommand.Parameters.Add("@pAliases", SqlDbType.VarChar).Value = pAliases
            End If

            If (pCorporateParentIds IsNot Nothing AndAlso pCorporateParentIds.Length > 0) Then
                dbCommand.Parameters.Add("@pCorporateParentIds", SqlDbType.VarChar).Value = pCorporateParentIds
            End If

            If (pVendorIds IsNot Nothing AndAlso pVendorIds.Length > 0) Then
                dbCommand.Parameters.Add("@pVendorIds", SqlDbType.VarChar).Value = pVendorIds
            End If

            ' The override field names and their values go as two separate strings, unchanged.
            ' Matching them up is left to the procedure.
            If (pOverrideFields IsNot Nothing AndAlso pOverrideFields.Length > 0) Then
                dbCommand.Parameters.Add("@pOverrideFields", SqlDbType.VarChar).Value = pOverrideFields
            End If

            If (pOverrideFieldValues IsNot Nothing AndAlso pOverrideFieldValues.Length > 0) Then
                dbCommand.Parameters.Add("@pOverrideFieldValues", SqlDbType.VarChar).Value = pOverrideFieldValues
            End If


            ' There is no null check here because TypeOf Nothing Is Boolean evaluates to False, so
            ' an omitted argument already skips this line.
            If TypeOf pUseSingleTableView Is Boolean Then
                dbCommand.Parameters.Add("@pUseSingleTableView", SqlDbType.Bit).Value = CByte(pUseSingleTableView And 1)
            End If

            ' No CommandTimeout is set, unlike GetUserSignature, so a long merge-data query is cut
            ' off after the SqlCommand default of 30 seconds.
            If DBHelper.inTransaction Then
                dbCommand.Transaction = DBHelper.Transaction
                result = DBUtil.TransformDataSet(DBUtil.ExecuteDataSet(dbCommand, DBHelper.DatabaseConnection), 0, True)

            Else
                result = DBUtil.TransformDataSet(DBUtil.ExecuteDataSet(dbCommand, DBHelper.DatabaseConnection), 0, True)

            End If

        Catch ex As Exception

            If DBHelper.inTransaction Then DBHelper.RollbackTrans()
            Throw ex

        Finally

            If Not DBHelper.inTransaction Then
                If (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then DBHelper.DatabaseConnection.Close()
            End If

            If (dbCommand IsNot Nothing) Then
                dbCommand.Dispose()
                dbCommand = Nothing
            End If

        End Try

        Return result
    End Function
#End Region

    'Issue 71420
    Public Function GetVendorOnlineApplicationParameters() As DataSet
        ' Reads the whole parameter table. There is no Catch, so errors reach the caller directly.
        ' The Finally still closes the connection when no transaction is active.
        Dim ds As DataSet

        Try
            ds = DBHelper.ExecuteDataSet("SELECT * FROM VendorOnlineApplicationParameters")
        Finally
            If Not DBHelper.inTransaction Then
                If (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then DBHelper.DatabaseConnection.Close()
            End If
        End Try

        Return ds
    End Function

    'Issue 71420
    Public Sub SetVendorOnlineApplicationParameters(ChangesDS As DataSet, modifyUserID As String)
        ' Writes every row of the first table in ChangesDS back to
        ' VendorOnlineApplicationParameters by ID, all in one transaction. Either every row is
        ' updated or none is.
        Dim row As DataRow
        Dim sql As String = String.Empty

        ' BeginTrans sits outside the Try block. If starting the transaction fails, the Catch
        ' rollback is not reached.
        DBHelper.BeginTrans()
        Try
            For Each row In ChangesDS.Tables(0).Rows
                ' The SQL text is the same on every pass. Only the parameter values change from
                ' row to row.
                sql = "update VendorOnlineApplicationParameters set Value = @Value , " + _
                " ModifyUserID = @ModifyUserID  , " + _
                " Modifydttm = getdate() " + _
                "where VendorOnlineApplicationParametersID = @VendorOnlineApplicationParametersID;"
                Using cmd As New SqlCommand(sql)
                    cmd.Transaction = DBHelper.Transaction
                    ' CStr throws InvalidCastException on DBNull. A row with an empty Value cell
                    ' aborts the loop and rolls back every update made so far.
                    cmd.Parameters.Add("@Value", SqlDbType.VarChar).Value = CStr(row("Value"))
                    ' A Nothing user id is stored as an empty string rather than NULL.
                    cmd.Parameters.Add("@ModifyUserID", SqlDbType.VarChar).Value = If(modifyUserID, String.Empty)
                    ' AddWithValue infers the SQL type from whatever the ID cell holds in the
                    ' dataset.
                    cmd.Parameters.AddWithValue("@VendorOnlineApplicationParametersID", row("VendorOnlineApplicationParametersID"))
                    DBUtil.ExecuteNonQuery(cmd, DBHelper.DatabaseConnection)
                End Using
            Next

            DBHelper.CommitTrans()

        Catch ex As Exception
            ' The rollback is unconditional here because this method always began its own
            ' transaction before the Try block.
            DBHelper.RollbackTrans()
            Throw
        Finally
            If Not DBHelper.inTransaction Then
                If (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

#Region "CheckMailMergeFields"
    ''' <summary>
    ''' Runs dbo.uspVendorCheckMailMergeFields against the given aliases and image hashes. The
    ''' method returns nothing, so whatever the procedure enforces reaches the caller only as an
    ''' exception raised by ExecuteNonQuery.
    ''' </summary>
    Public Sub CheckMailMergeFields(Optional ByVal pUserId As String = Nothing,
                                    Optional ByVal pAliases As String = Nothing,
                                    Optional ByVal pImageHashes As String = Nothing,
                                    Optional pCanUseOwnSignature As Object = Nothing,
                                    Optional pCanUseOtherSignatures As Object = Nothing,
                                    Optional pCanUseImagesAndLogos As Object = Nothing)

        Dim dbCommand As SqlCommand = Nothing

        Try
            dbCommand = New SqlCommand("dbo.uspVendorCheckMailMergeFields")
            dbCommand.CommandType = CommandType.StoredProcedure

            If (pUserId IsNot Nothing) AndAlso pUserId.Length > 0 Then
                dbCommand.Parameters.Add("@pUserID", SqlDbType.VarChar).Value = pUserId
            End If

            If (pAliases IsNot Nothing) AndAlso pAliases.Length > 0 Then
                dbCommand.Parameters.Add("@pAliases", SqlDbType.VarChar).Value = pAliases
            End If

            If (pImageHashes IsNot Nothing) AndAlso pImageHashes.Length > 0 Then
                dbCommand.Parameters.Add("@pImageHashes", SqlDbType.VarChar).Value = pImageHashes
            End If

            ' Pass whether the user can use OWN signature to get...
            If (pCanUseOwnSignature IsNot Nothing) AndAlso TypeOf (pCanUseOwnSignature) Is Boolean Then
                ' Parameters are bound by name, so adding the own-signature flag before the
                ' other-signatures flag, unlike GetMailMergeFields, has no effect.
                dbCommand.Parameters.Add("@pCanUseOwnSignature", SqlDbType.Bit).Value = CByte(pCanUseOwnSignature And 1)
            End If

            ' Pass whether the user can use OTHER signatures to get...
            If (pCanUseOtherSignatures IsNot Nothing) AndAlso TypeOf (pCanUseOtherSignatures) Is Boolean Then
                dbCommand.Parameters.Add("@pCanUseOtherSignatures", SqlDbType.Bit).Value = CByte(pCanUseOtherSignatures And 1)
            End If

            ' Pass whether the user can use images and logos...
            If (pCanUseImagesAndLogos IsNot Nothing) AndAlso TypeOf (pCanUseImagesAndLogos) Is Boolean Then
                dbCommand.Parameters.Add("@pCanUseImagesAndLogos", SqlDbType.Bit).Value = CByte(pCanUseImagesAndLogos And 1)
            End If

            ' This is a read-style check, so no transaction is started when none exists. An active
            ' one is joined so the check sees its pending changes.
            If DBHelper.inTransaction Then
                dbCommand.Transaction = DBHelper.Transaction
                DBUtil.ExecuteNonQuery(dbCommand, DBHelper.DatabaseConnection)

            Else
                DBUtil.ExecuteNonQuery(dbCommand, DBHelper.DatabaseConnection)

            End If

        Catch ex As Exception

            If DBHelper.inTransaction Then DBHelper.RollbackTrans()
            Throw ex

        Finally

            If Not DBHelper.inTransaction Then
                If (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then DBHelper.DatabaseConnection.Close()
            End If

            If (dbCommand IsNot Nothing) Then
                dbCommand.Dispose()
                dbCommand = Nothing
            End If

        End Try
    End Sub
#End Region

#End Region

#Region "VendorZone Methods"
    ''' <summary>
    ''' Fills the typed VendorZone table from uspVendorZone_SELECT for one zone. When the connection
    ''' is closed, SqlDataAdapter.Fill opens it itself and closes it afterwards.
    ''' </summary>
    Public Function GetSelectedVendorWithZones(ByVal zoneId As Integer) As dsVendorZone

        Dim ds As New dsVendorZone
        Dim da As New SqlClient.SqlDataAdapter
        Dim cmd As SqlClient.SqlCommand = Nothing

        Try
            cmd = New SqlClient.SqlCommand("uspVendorZone_SELECT", DBHelper.DatabaseConnection)
            cmd.CommandType = CommandType.StoredProcedure

            cmd.Parameters.Add("@ZONEID", SqlDbType.Int, 6).Value = zoneId

            With da
                .SelectCommand = cmd
                ' Only ds.VendorZone is filled. Any other tables in the typed dataset stay empty.
                .Fill(ds.VendorZone)
            End With

        Catch ex As Exception
            Throw ex

        Finally

            ' Unlike the signature methods, this cleanup closes the shared connection without
            ' checking DBHelper.inTransaction. The command is also never given the active
            ' transaction.
            If DBHelper.DatabaseConnection IsNot Nothing Then
                If (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If

            If Not cmd Is Nothing Then
                cmd.Dispose()
            End If

            da.Dispose()

        End Try

        Return ds

    End Function

    ''' <summary>
    ''' Returns the vendors and their zones for one corporate parent from
    ''' uspVendorsAllWithZones_SELECT. Both integers are sent on every call.
    ''' </summary>
    Public Function GetAllVendorsWithZones(ByVal corporateParentId As Integer,
                                           Optional ByVal excludingZoneId As Integer = -1) As dsVendorZone

        Dim ds As New dsVendorZone
        Dim da As New SqlClient.SqlDataAdapter
        Dim cmd As SqlClient.SqlCommand = Nothing

        Try
            cmd = New SqlClient.SqlCommand("uspVendorsAllWithZones_SELECT", DBHelper.DatabaseConnection)
            cmd.CommandType = CommandType.StoredProcedure

            ' When no zone is to be excluded, the default of -1 is still sent. How -1 is treated
            ' is up to the procedure.
            cmd.Parameters.Add("@EXCLUDING_ZONEID", SqlDbType.Int, 6).Value = excludingZoneId
            cmd.Parameters.Add("@CORPORATEPARENTID", SqlDbType.Int, 6).Value = corporateParentId

            With da
                .SelectCommand = cmd
                .Fill(ds.VendorZone)
            End With

        Catch ex As Exception
            Throw ex

        Finally

            If DBHelper.DatabaseConnection IsNot Nothing Then
                If (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If

            If Not cmd Is Nothing Then
                cmd.Dispose()
            End If

            da.Dispose()

        End Try

        Return ds

    End Function

    ''' <summary>
    ''' Validates and saves one zone and then rewrites which vendors belong to it. The header values
    ''' come only from the first row. Every row's VendorId lists a vendor to assign. Precondition:
    ''' the connection must already be open, because these SqlCommands call ExecuteScalar directly
    ''' without opening it.
    ''' </summary>
    Public Function SaveVendorZone(ByVal dsVendorZone As dsVendorZone) As dsVendorZone

        Try
            Dim cmd As SqlCommand = Nothing

            ' An empty VendorZone table makes Rows.Item(0) throw before any check runs.
            Dim row As dsVendorZone.VendorZoneRow = dsVendorZone.VendorZone.Rows.Item(0)

            ' Three cases apply. An existing zone being set to "N" must have no pending price
            ' lists and a unique name. A new zone (0) needs a name unused anywhere in the table.
            ' Any other id needs a name unused by other zones. The name checks are not limited to
            ' one corporate parent.
            If row.ZoneId > 0 And row.Active = "N" Then
                cmd = New SqlCommand
                cmd.Connection = DBHelper.DatabaseConnection
                ' ZoneId is an Integer, so concatenating it yields only digits. The count comes
                ' back as an Object and is converted to Integer on assignment.
                cmd.CommandText = "select count(*) from corporatepricelistpending where zoneid=" & row.ZoneId
                Dim r As Integer
                r = cmd.ExecuteScalar
                If r > 0 Then
                    Throw New System.Exception("The selected zone is in use and cannot be marked inactive.")
                End If
                ' The description is upper-cased and its single quotes are doubled, so "O'Hare" is
                ' compared as 'O''HARE' in the literal. The current zone is excluded so that
                ' saving under its own name passes.
                cmd.CommandText = "select count(*) from corporateparentzone where description='" & row.Description.ToUpper.Replace("'", "''") & "' and ZoneId<>" & row.ZoneId
                r = cmd.ExecuteScalar
                If r > 0 Then
                    Throw New System.Exception("The Zone name already exists.  Please enter a different value.")
                End If
            ElseIf row.ZoneId = 0 Then
                cmd = New SqlCommand
                cmd.Connection = DBHelper.DatabaseConnection
                ' A new zone has no id of its own yet, so any existing zone with the same
                ' upper-cased name blocks the insert.
                cmd.CommandText = "select count(*) from corporateparentzone where description='" & row.Description.ToUpper.Replace("'", "''") & "'"
                Dim r As Integer
                r = cmd.ExecuteScalar
                If r > 0 Then
                    Throw New System.Exception("The Zone name already exists.  Please enter a different value.")
                End If
            Else
                cmd = New SqlCommand
                cmd.Connection = DBHelper.DatabaseConnection
                cmd.CommandText = "select count(*) from corporateparentzone where description='" & row.Description.ToUpper.Replace("'", "''") & "' and ZoneId<>" & row.ZoneId
                Dim r As Integer
                r = cmd.ExecuteScalar
                If r > 0 Then
                    Throw New System.Exception("The Zone name already exists.  Please enter a different value.")
                End If
            End If

            Dim ZoneDescription As String
            ZoneDescription = String.Empty
            ZoneDescription = row.Description


            'ALTER A RECORD IN THE CORPORATEPARENTZONE TABLE
            Dim zoneid As Integer
            ' A ZoneId of 0 means insert. Any other value, including a negative one, takes the
            ' update branch.
            If row.ZoneId = 0 Then
                cmd = New SqlCommand
                cmd.Connection = DBHelper.DatabaseConnection
                cmd.CommandText = "INSERT INTO CORPORATEPARENTZONE(description,corporateparentid,active) values(@Description,@CorporateParentId,@Active); SELECT CAST(SCOPE_IDENTITY() AS int)"
                cmd.Parameters.Add("@Description", SqlDbType.VarChar).Value = row.Description
                ' CorporateParentId is sent as VarChar, and SQL Server converts it to the column's
                ' type on insert.
                cmd.Parameters.Add("@CorporateParentId", SqlDbType.VarChar).Value = row.CorporateParentId
                cmd.Parameters.Add("@Active", SqlDbType.VarChar).Value = row.Active
                ' The id used for the vendor assignments below is the identity generated by
                ' this insert.
                zoneid = cmd.ExecuteScalar
            Else
                cmd = New SqlCommand
                cmd.Connection = DBHelper.DatabaseConnection
                ' Only the description and the active flag are updated. A zone's corporate parent
                ' is never changed here.
                cmd.CommandText = "UPDATE CORPORATEPARENTZONE SET DESCRIPTION=@Description,ACTIVE=@Active WHERE ZONEID=" & row.ZoneId
                cmd.Parameters.Add("@Description", SqlDbType.VarChar).Value = row.Description
                cmd.Parameters.Add("@Active", SqlDbType.VarChar).Value = row.Active
                cmd.ExecuteNonQuery()
                zoneid = row.ZoneId
            End If

            'CLEAR OUT ZONE ASSIGNMENTS FROM VENDORS
            cmd.Transaction = DBHelper.BeginTrans()
            ' The transaction begins only at this point. The insert or update above has already
            ' run outside it, so a later rollback leaves that header change in place. The same
            ' command keeps its @Description and @Active parameters, which this text simply
            ' ignores.
            cmd.CommandText = "update vendor set zoneid=null where zoneid=" & zoneid
            cmd.ExecuteNonQuery()

            'REDONE - ASSIGN ZONE TO VENDORS FROM LOOP
            For Each row In dsVendorZone.VendorZone.Rows
                ' Rows whose VendorId is "XXXX" add no vendor. They can still carry the zone
                ' header in row 0.
                If row.VendorId <> "XXXX" Then
                    ' Parameters.Clear drops the parameters left on the reused command, so adding
                    ' @VendorId again does not fail on a duplicate name.
                    cmd.Parameters.Clear()
                    ' Each listed vendor is moved into this zone, even one that previously
                    ' belonged to another zone.
                    cmd.CommandText = "update vendor set zoneid=" & zoneid & " where vendorid=@VendorId"
                    cmd.Parameters.Add("@VendorId", SqlDbType.VarChar).Value = row.VendorId
                    cmd.ExecuteNonQuery()
                End If
            Next

            'REDONE - SET ACTIVE FLAG BASED ON ZONE USAGE
            cmd = New SqlCommand
            cmd.Connection = DBHelper.DatabaseConnection
            cmd.Transaction = DBHelper.Transaction
            ' These two updates have no zone or corporate-parent filter, so they recompute ACTIVE
            ' for every zone in the table. This overrides the Active value just saved.
            cmd.CommandText = "UPDATE CORPORATEPARENTZONE SET ACTIVE='N' WHERE ZONEID NOT IN (SELECT ZONEID FROM VENDOR WHERE ZONEID IS NOT NULL)"
            cmd.ExecuteNonQuery()

            cmd = New SqlCommand
            cmd.Connection = DBHelper.DatabaseConnection
            cmd.Transaction = DBHelper.Transaction
            ' For example, saving a zone with Active = 'Y' but only "XXXX" rows leaves it with no
            ' vendors, and the update above resets it to 'N'.
            cmd.CommandText = "UPDATE CORPORATEPARENTZONE SET ACTIVE='Y' WHERE ZONEID IN (SELECT ZONEID FROM VENDOR WHERE ZONEID IS NOT NULL)"
            cmd.ExecuteNonQuery()
            DBHelper.CommitTrans()


        Catch ex As Exception
            ' The rollback covers only the vendor reassignments and flag updates. Validation
            ' failures throw before any transaction exists.
            If DBHelper.inTransaction Then DBHelper.RollbackTrans()
            Throw ex
        End Try

        ' The dataset is returned as passed in. The identity generated for a new zone is not
        ' written back into its rows.
        Return dsVendorZone

    End Function

    'Zone Maintenance

    Public Function GetZone(ByVal CorporateParentId As Integer) As DataSet

        Try

            Dim ds As New DataSet

            ' Returns every zone of one corporate parent, ordered by description. The New DataSet
            ' made on the line above is replaced by the result of this query.
            ds = MyBase.DBHelper.ExecuteDataSet("Select ZoneId,Description,Active from CorporateParentZone where corporateparentid=" & CorporateParentId & " order by description asc")

            Return ds

        Catch ex As Exception

            Throw ex

        Finally

            ' The connection is closed even when a transaction is active, as in the zone lookups
            ' above.
            If MyBase.DBHelper.DatabaseConnection IsNot Nothing Then
                If (MyBase.DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    MyBase.DBHelper.DatabaseConnection.Close()
                End If
            End If

        End Try

    End Function

    ''' <summary>
    ''' Deletes a zone only if no vendor references it. Otherwise it throws, and nothing is deleted.
    ''' </summary>
    Public Sub DeleteZone(ByVal zoneId As Integer)

        Try

            Dim count As Integer
            ' Only the vendor table is counted. References from other tables, such as pending
            ' price lists, are not checked here.
            count = CInt(MyBase.DBHelper.ExecuteScalar("select count(*) from vendor where zoneid=" & zoneId))

            If count > 0 Then
                Throw New System.Exception("Zone cannot be deleted")
            End If

            ' The count and the delete are separate DBHelper calls with no transaction wrapped
            ' around them.
            MyBase.DBHelper.ExecuteNonQuery("delete from corporateparentzone where zoneid=" & zoneId)

        Catch ex As Exception

            ' Both the "in use" exception and database errors reach the caller through this
            ' rethrow.
            Throw ex

        End Try

    End Sub

#End Region

End Class
