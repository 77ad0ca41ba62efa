' Pushes user account changes to two external SQL Server databases, a user database and a client
' database, and queues a change in the local QueuedUser table when it cannot be pushed. Each
' CommunicateChange overload reduces its input to a UserProfile and then tries to connect to both
' external databases. On success it creates or updates the remote records; on a connection
' failure, or any error during the update, it inserts a queue row instead. CommunicateQueue later
' replays the unsent queue rows and stamps each one that goes through. The two remote helpers are
' instance fields: the Connect methods fill them and UpdateUserInObrodorCommonCustomer reads them,
' so a Connect call must come before any update, and Finally blocks close the connections
' afterwards.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.SQLServer
Imports System.Threading

Imports WIC.Common
Imports DRALENIA.BPDS.Security

Namespace WIC.Security


''' <summary>
''' Local-database work goes through the inherited DBHelper, while the two fields below carry the
''' remote connections.
''' </summary>
Public Class QueuedCommunicationOfUsers
    Inherits BusinessManagerBase

    ' Fields
    Private mRemoteClientDbHelper As DBHelper
    ''' <summary>
    ''' Connection to the external user database, which holds the Users table and the password and
    ''' customer-number procedures; ConnectToExternalUserDatabase assigns it.
    ''' </summary>
    Private mRemoteUserDbHelper As DBHelper

    ' Methods
    Public Sub CommunicateChange(ByVal UserProfile As UserProfile)
        Try
            ' AndAlso short-circuits, so the client database is not tried once the user database
            ' fails; a failure on either one sends the change straight to the local queue.
            If (Me.ConnectToExternalUserDatabase AndAlso Me.ConnectToExternalClientDatabase) Then
                Me.CommunicateToExternalDatabase(UserProfile)
            Else
                Me.PlaceIntoLocalQueue(UserProfile)
            End If
        Finally
            ' Runs even when queuing throws; CloseRemoteConnections copes with fields that were
            ' never assigned.
            Me.CloseRemoteConnections()
        End Try
    End Sub

    Public Sub CommunicateChange(ByVal User As User)
        Dim UserProfile As New UserProfile
        UserProfile.LastName = User.LastName
        UserProfile.FirstName = User.FirstName
        UserProfile.Password = User.Password
        UserProfile.UserId = User.UserId
        ' User stores the flag inverted, so IsInActive = True becomes IsActive = False, which is
        ' later sent or queued as 'N'.
        UserProfile.IsActive = Not User.IsInActive
        Me.CommunicateChange(UserProfile)
    End Sub

    ''' <summary>
    ''' Loads the rest of the profile from the local database by UserId, then overrides the password
    ''' with the supplied value before sending.
    ''' </summary>
    Public Sub CommunicateChange(ByVal UserName As String, ByVal Password As String)
        Try
            Dim UserProfile As New UserProfile
            UserProfile.UserId = UserName

            ' Load fills the profile in place through the inherited DBHelper, so the names and the
            ' active flag come from the stored record.
            DBHelper.Load(CType(UserProfile, BusinessObject))

            UserProfile.Password = Password
            Me.CommunicateChange(UserProfile)
        Catch ex As Exception
            Throw ex
        Finally
            ' Closes the local connection that Load used, unless an enclosing transaction still
            ' needs it.
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Replays every unsent queue row in QueuedUserID order, which is the order in which the
    ''' changes were queued.
    ''' </summary>
    Public Function CommunicateQueue() As QueuedCommunicationResult
        Try

            ' Without both remote connections, nothing is read from the queue and every row stays
            ' pending.
            If (Me.ConnectToExternalUserDatabase AndAlso Me.ConnectToExternalClientDatabase) Then
                Dim QueuedUsers As New DataSet
                ' A NULL CommunicatedDate marks a row not yet sent; rows that succeed are stamped
                ' below, and rows that fail keep NULL so the next run picks them up again.
                Dim SQL As String = "Select QueuedUserID, Username, [Password], LastName, FirstName, Active from QueuedUser Where CommunicatedDate is NULL Order by QueuedUserID"

                QueuedUsers = DBHelper.ExecuteDataSet(SQL)

                If QueuedUsers.Tables.Count > 0 Then

                    If QueuedUsers.Tables(0).Rows.Count <= 0 Then
                        Return QueuedCommunicationResult.NothingInQueue
                    Else
                        Dim IsActive As Boolean
                        Dim QueuedUserRow As DataRow

                        Dim Active As Char

                        For Each QueuedUserRow In QueuedUsers.Tables(0).Rows
                            ' CChar takes the first character of the column value, and the test is
                            ' case-insensitive, so 'y' or 'Y' means active and anything else means
                            ' inactive.
                            Active = CChar(QueuedUserRow("Active"))
                            IsActive = (Char.ToUpper(Active) = "Y")
                            ' A False result leaves the row unstamped and the loop moves on to the
                            ' next row; Success is still returned once the loop ends.
                            If Me.UpdateUserInObrodorCommonCustomer(CStr(QueuedUserRow("Username")), CStr(QueuedUserRow("Password")), CStr(QueuedUserRow("FirstName")), CStr(QueuedUserRow("LastName")), IsActive) Then
                                SQL = "Update QueuedUser Set CommunicatedDate = getdate() Where QueuedUserID = " & QueuedUserRow("QueuedUserID")
                                DBHelper.ExecuteNonQuery(SQL)
                            End If
                        Next

                        Return QueuedCommunicationResult.Success
                    End If
                End If
            Else
                Return QueuedCommunicationResult.UnableToConnectToExternalDatabase
            End If

        Catch ex As Exception
            Throw ex
        Finally
            ' Closes the local connection used for the reads and the stamps, then both remote
            ' connections.
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
            Me.CloseRemoteConnections()
        End Try
    End Function

    ''' <summary>
    ''' Reads the switch from StateBusinessRules; only a value that is 'Y' after trimming and
    ''' uppercasing, such as ' y ', turns communication on, and a missing value counts as off.
    ''' </summary>
    Public Function IsCommunicationTurnedOnBasedOnBusinessRule() As Boolean
        Dim SQL As String = "SELECT Value FROM StateBusinessRules WHERE CategoryId='CommunicateUsersExternally'"
        Dim sBusinessRule As String = CStr(DBHelper.ExecuteScalar(SQL))

        Return sBusinessRule IsNot Nothing AndAlso sBusinessRule.Trim.ToUpper = "Y"
    End Function

    ''' <summary>
    ''' Builds the user-database helper from four encrypted SessionSettings values, decrypted with
    ''' the key parts from Utilities.GetParts, and passes the current thread principal's name as
    ''' well; any exception is reported as False instead of being thrown.
    ''' </summary>
    Public Function ConnectToExternalUserDatabase() As Boolean
        Try
            Dim SS As SessionSettings = SessionSettings.Load()
            Dim CP As New CryptographicProvider
            Dim Key1 As String = String.Empty
            Dim Key2 As String = String.Empty

            Utilities.GetParts(Key1, Key2)

            mRemoteUserDbHelper = New SQLServerHelper(CP.Decrypt(SS.ExternalUserT1, Key1, Key2) & ";", Thread.CurrentPrincipal.Identity.Name, CP.Decrypt(SS.ExternalUserT2, Key1, Key2), CP.Decrypt(SS.ExternalUserT3, Key1, Key2), CP.Decrypt(SS.ExternalUserT4, Key1, Key2))
            ' VerifyConnection runs under a timeout of 5, so an unreachable server fails quickly;
            ' the limit is then raised to 180 for the commands that follow.
            mRemoteUserDbHelper.ExecutionTimeOut = 5
            mRemoteUserDbHelper.VerifyConnection()
            mRemoteUserDbHelper.ExecutionTimeOut = 180
            ' The connection is left open for UpdateUserInObrodorCommonCustomer, which closes it,
            ' as does CloseRemoteConnections.
            If mRemoteUserDbHelper.DatabaseConnection.State = ConnectionState.Closed Then
                mRemoteUserDbHelper.DatabaseConnection.Open()
            End If
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Same steps as ConnectToExternalUserDatabase, but it uses the client set of encrypted
    ''' SessionSettings values and fills the client helper.
    ''' </summary>
    Public Function ConnectToExternalClientDatabase() As Boolean
        Try
            Dim SS As SessionSettings = SessionSettings.Load()
            Dim CP As New CryptographicProvider
            Dim Key1 As String = String.Empty
            Dim Key2 As String = String.Empty

            Utilities.GetParts(Key1, Key2)

            mRemoteClientDbHelper = New SQLServerHelper(CP.Decrypt(SS.ExternalClientT1, Key1, Key2) & ";", Thread.CurrentPrincipal.Identity.Name, CP.Decrypt(SS.ExternalClientT2, Key1, Key2), CP.Decrypt(SS.ExternalClientT3, Key1, Key2), CP.Decrypt(SS.ExternalClientT4, Key1, Key2))
            mRemoteClientDbHelper.ExecutionTimeOut = 5
            mRemoteClientDbHelper.VerifyConnection()
            mRemoteClientDbHelper.ExecutionTimeOut = 180
            If mRemoteClientDbHelper.DatabaseConnection.State = ConnectionState.Closed Then
                mRemoteClientDbHelper.DatabaseConnection.Open()
            End If
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Appends one row to QueuedUser with a NULL CommunicatedDate so that CommunicateQueue picks it
    ''' up; the password is stored in the form it arrived in and is decrypted only when sent.
    ''' </summary>
    Private Sub PlaceIntoLocalQueue(ByVal User As UserProfile)
        Try
            Dim Active As String
            Dim SQL As String

            Me.ProtectAgainstSQLErrors(User.Password, User.FirstName, User.LastName)

            If User.IsActive Then
                Active = "Y"
            Else
                Active = "N"
            End If

            ' One batch computes the next id and inserts the row inside a transaction. TABLOCKX
            ' with HOLDLOCK keeps an exclusive table lock until commit, so two concurrent callers
            ' cannot read the same max and insert the same id. On an empty table, coalesce turns
            ' NULL into 0 and the id is 1; if the highest id is 41, the new row gets 42.
            SQL = "declare @id int" & _
            " begin tran" & _
            " set @id = (Select coalesce( max(QueuedUserID) , 0) + 1 From QueuedUser WITH (TABLOCKX, HOLDLOCK) )" & _
                " Insert Into QueuedUser (QueuedUserID, username, password, lastname, firstname, active, QueuedDate, CommunicatedDate)" & _
                " Values (@id, '" & EscapeSqlText(User.UserId.Trim()) & "', '" & EscapeSqlText(User.Password) & "', '" & EscapeSqlText(User.LastName) & _
                "', '" & EscapeSqlText(User.FirstName) & "', '" & Active & "', getdate(), NULL)" & _
                " commit tran"

            DBHelper.ExecuteNonQuery(SQL)
        Catch ex As Exception
            Throw ex
        Finally
            ' Closes the local connection after the insert, unless a surrounding transaction still
            ' holds it.
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Falls back to the queue when the remote update returns False, so a change is either sent now
    ''' or kept for CommunicateQueue.
    ''' </summary>
    Private Sub CommunicateToExternalDatabase(ByVal User As UserProfile)
        If Not Me.UpdateUserInObrodorCommonCustomer(User.UserId, User.Password, User.FirstName, User.LastName, User.IsActive) Then
            Me.PlaceIntoLocalQueue(User)
        End If
    End Sub

    ''' <summary>
    ''' Creates the user remotely if no matching name is in Users, and otherwise syncs the password
    ''' and the name. It returns True when finished or when the user is exempt, and False on any
    ''' exception, which callers treat as queue or retry later. The calls run as separate commands,
    ''' so steps that ran before an exception stay applied.
    ''' </summary>
    Private Function UpdateUserInObrodorCommonCustomer(ByVal Username As String, ByVal Password As String, ByVal FirstName As String, ByVal LastName As String, ByVal Active As Boolean) As Boolean
        Try
            ' Exempt users skip all remote work but still return True, so their queue rows are
            ' stamped as communicated.
            If Not Me.IsUserAnExceptionToCommunication(Username) Then
                Me.ProtectAgainstSQLErrors(Password, FirstName, LastName)

                ' The incoming password is encrypted; the remote databases receive and compare the
                ' decrypted text.
                Password = Me.DecryptPassword(Password)

                ' Both sides are uppercased, which makes the lookup case-insensitive: 'abc'
                ' matches a stored 'ABC'.
                Dim SQL As String = "Select Count(*) From Users Where Upper(EVNENIAUserName) = '" & EscapeSqlText(Username.ToUpper) & "'"
                Dim result As Integer = CInt(Me.mRemoteUserDbHelper.ExecuteScalar(SQL))

                If result = 0 Then
                    'User does not exists, add it

                    'Create Party
                    SQL = "sp_insert_party 'SPIRIT'"
                    ' In the new-user path, the party id from this procedure feeds sp_NewCustomer
                    ' and the person-name insert, and the new customer number links the client
                    ' records to the user row inserted last.
                    Dim PartyId As Integer = CInt(Me.mRemoteClientDbHelper.ExecuteScalar(SQL))

                    SQL = "sp_GetNewCustomerNumber"
                    Dim CustomerNumber As String = CStr(Me.mRemoteClientDbHelper.ExecuteScalar(SQL))

                    'partyid comes from sp_insert_party,
                    'programId is SPIRIT,
                    'customerTypeId is 102

                    SQL = "sp_NewCustomer " & PartyId & ", 'SPIRIT', 102, '" & EscapeSqlText(CustomerNumber) & "'"

                    Me.mRemoteClientDbHelper.ExecuteNonQuery(SQL)

                    ' ARITHABORT is turned on for the session before the name procedure runs, here
                    ' and again before sp_UpdateName.
                    SQL = "SET ARITHABORT ON"
                    Me.mRemoteClientDbHelper.ExecuteNonQuery(SQL)

                    SQL = "sp_CC_DUI_PersonName 'i', " & PartyId & ", '" & EscapeSqlText(LastName) & "', '" & EscapeSqlText(FirstName) & "', '', '', '', 'SPIRIT', 0, 1"
                    Me.mRemoteClientDbHelper.ExecuteNonQuery(SQL)

                    SQL = "sp_InsertUsers '" & EscapeSqlText(CustomerNumber) & "', '', '" & EscapeSqlText(Username) & "', 2301, '23', '" & EscapeSqlText(Password) & "', 'N', 'N', 99, 'N', 102, 'N', 'SPIRIT'"

                    ' The user row goes to the user database; every step above went to the client
                    ' database.
                    Me.mRemoteUserDbHelper.ExecuteNonQuery(SQL)

                Else
                    'User exists, update it
                    Dim existingPassword As String

                    SQL = "Select Password From Users Where Upper(EVNENIAUserName) = '" & EscapeSqlText(Username.ToUpper) & "'"
                    existingPassword = CStr(Me.mRemoteUserDbHelper.ExecuteScalar(SQL))

                    ' The password procedure runs only when the stored value differs from the
                    ' decrypted password.
                    If existingPassword <> Password Then
                        SQL = "sp_ChangePassword '" & EscapeSqlText(Username) & "', '" & EscapeSqlText(Password) & "', 'SPIRIT'"
                        Me.mRemoteUserDbHelper.ExecuteNonQuery(SQL)
                    End If

                    ' A name change needs the customer number from the user database and then the
                    ' party id from the client database; a blank number, or a party id of 0 or
                    ' less, skips the name update.
                    SQL = "sp_GetUserCustNo '" & EscapeSqlText(Username) & "'"
                    Dim customerNumber As String = CStr(Me.mRemoteUserDbHelper.ExecuteScalar(SQL))

                    If customerNumber.Trim.Length > 0 Then
                        SQL = "sp_GetPartyIdentifier '" & EscapeSqlText(customerNumber) & "'"
                        Dim partyid As Integer = CInt(Me.mRemoteClientDbHelper.ExecuteScalar(SQL))

                        If partyid > 0 Then
                            Dim existingId As Integer
                            Dim customerTable As DataSet
                            Dim existingLastName As String
                            Dim existingFirstName As String
                            Dim existingMiddleName As String
                            Dim existingAddressLine1 As String
                            Dim existingCityName As String

                            SQL = "sp_GetCustomerName " & partyid
                            customerTable = Me.mRemoteClientDbHelper.ExecuteDataSet(SQL)
                            If customerTable IsNot Nothing AndAlso customerTable.Tables(0).Rows.Count > 0 AndAlso customerTable.Tables(0).Columns.Count > 2 Then
                                ' Columns are read by position: 0 is the id passed first to
                                ' sp_UpdateName, 3 the address line, 4 the last name, 5 the first
                                ' name, 6 the middle name and 7 the city.
                                existingId = CInt(customerTable.Tables(0).Rows(0)(0))
                                existingMiddleName = CStr(customerTable.Tables(0).Rows(0)(6))
                                existingAddressLine1 = CStr(customerTable.Tables(0).Rows(0)(3))
                                existingCityName = CStr(customerTable.Tables(0).Rows(0)(7))
                                existingFirstName = CStr(customerTable.Tables(0).Rows(0)(5))
                                existingLastName = CStr(customerTable.Tables(0).Rows(0)(4))

                                ' Only a change in the first or last name triggers the update; the
                                ' middle name, address line and city read above are passed back
                                ' unchanged, so the procedure keeps them.
                                If existingLastName <> LastName Or existingFirstName <> FirstName Then
                                    'Need to update the name of this customer
                                    Me.ProtectAgainstSQLErrors(existingMiddleName)

                                    SQL = "SET ARITHABORT ON"
                                    Me.mRemoteClientDbHelper.ExecuteNonQuery(SQL)

                                    SQL = "sp_UpdateName " & existingId & ", " & partyid & ", 1, '" & EscapeSqlText(LastName) & "', '" & EscapeSqlText(FirstName) & "', '" & existingMiddleName & "', '" & EscapeSqlText(existingAddressLine1) & "', '" & EscapeSqlText(existingCityName) & "'"
                                    Me.mRemoteClientDbHelper.ExecuteNonQuery(SQL)
                                End If

                            End If
                        End If
                    End If
                End If
            End If

            Return True
        Catch ex As Exception
            Return False
        Finally
            ' Both remote connections are closed after every call, whether it succeeds or fails.
            If Not Me.mRemoteClientDbHelper.inTransaction AndAlso Me.mRemoteClientDbHelper.DatabaseConnection.State = ConnectionState.Open Then
                Me.mRemoteClientDbHelper.DatabaseConnection.Close()
            End If

            If Not Me.mRemoteUserDbHelper.inTransaction AndAlso Me.mRemoteUserDbHelper.DatabaseConnection.State = ConnectionState.Open Then
                Me.mRemoteUserDbHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    Private Sub ProtectAgainstSQLErrors(ByVal Password As String, ByVal FirstName As String, ByVal LastName As String)
        'Replace quotes with double quotes (SQL Server)
        LastName = LastName.Replace("'", "''").Trim()
        FirstName = FirstName.Replace("'", "''").Trim()
        Password = Password.Replace("'", "''")
    End Sub

    Private Sub ProtectAgainstSQLErrors(ByRef aString As String)
        'Replace quotes with double quotes (SQL Server)
        If aString Is Nothing Then aString = ""
        aString = aString.Replace("'", "''").Trim()
    End Sub

    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a T-SQL string literal: O'Neil becomes
    ''' O''Neil. Nothing is returned as Nothing.
    ''' </summary>
    Private Function EscapeSqlText(ByVal value As String) As String
        If value Is Nothing Then Return value
        Return value.Replace("'", "''")
    End Function

    Private Sub CloseRemoteConnections()
        ' The null checks are needed because a Connect method can fail before it assigns its
        ' field; connections inside a transaction are left open.
        If mRemoteUserDbHelper IsNot Nothing AndAlso Not mRemoteUserDbHelper.inTransaction AndAlso mRemoteUserDbHelper.DatabaseConnection.State = ConnectionState.Open Then
            mRemoteUserDbHelper.DatabaseConnection.Close()
        End If

        If mRemoteClientDbHelper IsNot Nothing AndAlso Not mRemoteClientDbHelper.inTransaction AndAlso mRemoteClientDbHelper.DatabaseConnection.State = ConnectionState.Open Then
            mRemoteClientDbHelper.DatabaseConnection.Close()
        End If
    End Sub

    ''' <summary>
    ''' Decrypts with the same key parts from Utilities.GetParts that the Connect methods use.
    ''' </summary>
    Private Function DecryptPassword(ByVal Password As String) As String
        Dim PlainPassword As String
        Dim Key1 As String = String.Empty
        Dim Key2 As String = String.Empty

        Dim CP As New CryptographicProvider

        Utilities.GetParts(Key1, Key2)

        PlainPassword = CP.Decrypt(Password, Key1, Key2)

        Return PlainPassword
    End Function

    ''' <summary>
    ''' Compares the trimmed, uppercased user name with 'BATCHUSER' and with the uppercased value
    ''' from LocalDatabaseName; ' batchuser ' therefore matches.
    ''' </summary>
    Private Function IsUserAnExceptionToCommunication(ByVal Username As String) As Boolean
        Dim LocalDb As String = Me.LocalDatabaseName
        Dim Userhere As String = Username.Trim.ToUpper

        If Userhere = "BATCHUSER" OrElse Userhere = LocalDb Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Decrypts SessionSettings.T2 with the shared key parts and uppercases it, so it can be
    ''' compared with an uppercased user name.
    ''' </summary>
    Private Function LocalDatabaseName() As String
        Dim SS As SessionSettings = SessionSettings.Load()
        Dim CP As New CryptographicProvider
        Dim LocalDb As String
        Dim Key1 As String = String.Empty
        Dim Key2 As String = String.Empty

        Utilities.GetParts(Key1, Key2)

        LocalDb = CP.Decrypt(SS.T2, Key1, Key2).ToUpper

        Return LocalDb
    End Function


    ' Nested Types
    Public Enum QueuedCommunicationResult
        ''' <summary>
        ''' Values returned by CommunicateQueue; Success is the first member and is therefore the
        ''' enum's default value, 0.
        ''' </summary>
        Success
        UnableToConnectToExternalDatabase
        NothingInQueue
        ErrorResult
    End Enum


End Class
End Namespace
