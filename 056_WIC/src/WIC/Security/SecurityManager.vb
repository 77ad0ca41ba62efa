' Business-layer manager for users, passwords, roles and permissions, locations, remote machines,
' the system access log, security settings and database script updates. Nearly every public method
' works through the shared DBHelper: it searches, loads, saves or runs SQL, and then its Finally
' closes the connection unless a transaction is open, so callers can chain several calls inside
' one transaction. The write paths for passwords, profiles, roles and user deletion open their own
' transaction and commit it. Several of them then pass the change to QueuedCommunicationOfUsers
' when its business rule is on. The update path reads manifest.txt and .asql scripts from a
' DBVersion folder and compares the highest file version with the highest DatabaseVersion row as
' strings. It then runs each newer script one command at a time, logging to LogAutoUpdate2 when
' that table exists.
Option Explicit On

Imports WIC.Common
Imports WIC.Security.Mapping
Imports DRALENIA.BPDS.DataAccess
Imports System.Text
Imports System.IO
Imports WIC.Security
Imports WIC.Common.Mapping
Imports WIC.Common.Mapping.SecuritySettingsMapping

Namespace WIC.Security
    ''' <summary>
    ''' All methods on one instance share the same DBHelper connection and transaction flag, so a
    ''' transaction begun by one method stays open across calls to the others until it is committed
    ''' or rolled back.
    ''' </summary>
    Public Class SecurityManager

        Inherits WIC.Common.BusinessManagerBase

#Region "Overrides"
        ''' <summary>
        ''' The base class requires this override; here it performs no checks.
        ''' </summary>
        Public Overrides Sub Verify()
        End Sub
#End Region

#Region "Business Methods"
        ''' <summary>
        ''' CATEGORYID value looked up in STATEBUSINESSRULES by TheStateUsesLocalMIMETOServers.
        ''' </summary>
        Private Const UseLocalMIMETOServer As String = "UseLocalMIMETOServer"

        ''' <summary>
        ''' Returns the one user whose UserId equals userName, tagged with the "custom"
        ''' authentication type. An empty name raises ArgumentException. A Nothing name fails on
        ''' .Length before any query runs.
        ''' </summary>
        Public Function GetUser(ByVal userName As String) As IUser
            If userName.Length = 0 Then
                Throw New ArgumentException("Argument must have length greater than zero.", "userName")
            End If

            Dim filters As New Filters
            filters.Add(New Filter("UserId", OperatorType.Equals, userName), ComparerType.[And])
            Dim usercc As IList = UserFactory.CreateList()
            DBHelper.Search(UserMapping.GetMappings(), usercc, filters)

            'search for the user
            If usercc.Count <> 1 Then
                ' Only the name is known at this point, so the credentials carried by the
                ' exception have an empty password.
                Dim securityCredentials As ISecurityCredentials = SecurityCredentialsFactory.Create(userName, "")
                Throw New UserAuthenticationException(securityCredentials)
            End If

            Try
                ' The cast requires that the list made by UserFactory holds User objects;
                ' SetAuthenticationType is on User, not on IUser.
                CType(usercc(0), User).SetAuthenticationType("custom")
            Catch ex As Exception
                Throw ex
            Finally
                filters = Nothing
                ' This close-unless-in-transaction step repeats in every data method here. Closing
                ' while a transaction is open would end the caller's transaction, so the
                ' connection is left open until the caller commits or rolls back.
                If Not (DBHelper.inTransaction) AndAlso _
                DBHelper.DatabaseConnection.State = ConnectionState.Open Then _
                DBHelper.DatabaseConnection.Close()
            End Try

            ' Returns the same object that was tagged above, viewed through the IUser interface.
            Return CType(usercc(0), IUser)

        End Function

        ''' <summary>
        ''' Returns the days left before the password expires, computed as PasswordSetDate plus
        ''' PasswordDays minus today. A result of 0 means it expires today, and a negative result
        ''' means it has already expired. The listed account names skip the query and get 200, and
        ''' 200 is also the default when the database gives back no usable date. Example: a password
        ''' set 10 days ago with PasswordDays 90 expires in 80 days, so 80 is returned.
        ''' </summary>
        Public Function DaysUntilUserMustChangePassword(ByVal UserName As String, ByVal PasswordDays As Integer) As Integer
            Dim retval As Integer

            retval = 200
            Try
                ' Each name is trimmed and upper-cased before comparison, so " wspcocn " matches
                ' the first entry.
                If UserName.Trim.ToUpper = "WSPCOCN" OrElse _
                   UserName.Trim.ToUpper = "WSPCOCT" OrElse _
                   UserName.Trim.ToUpper = "WSPCOAC" OrElse _
                   UserName.Trim.ToUpper = "WSPCOCR" OrElse _
                   UserName.Trim.ToUpper = "WSPCONP" OrElse _
                   UserName.Trim.ToUpper = "WSPCONV" OrElse _
                   UserName.Trim.ToUpper = "WSPCOOS" OrElse _
                   UserName.Trim.ToUpper = "WSPCOOT" OrElse _
                   UserName.Trim.ToUpper = "WSPCOSA" OrElse _
                   UserName.Trim.ToUpper = "WSPCOSD" OrElse _
                   UserName.Trim.ToUpper = "WSPCOSF" OrElse _
                   UserName.Trim.ToUpper = "WSPCOTC" OrElse _
                   UserName.Trim.ToUpper = "WSPCOWC" OrElse _
                   UserName.Trim.ToUpper = "WSPCOZU" Then

                    retval = 200

                Else

                    Dim strSQL As String
                    Dim datLast As Date
                    ' PasswordDays is an Integer, so concatenating it into the SQL yields only
                    ' digits. Single quotes in UserName are doubled so the name stays inside its
                    ' string literal.
                    strSQL = "select dateadd(dd, " & CStr(PasswordDays) & _
                        ", PasswordSetDate) as PasswordExpiresOnDate from Userprofile Where UserId = '" & _
                        Replace(UserName, "'", "''") & "'"
                    datLast = CDate(DBHelper.ExecuteScalar(strSQL))

                    ' A result equal to the default Date value is taken as no date, and the 200
                    ' default stands.
                    If datLast <> #12:00:00 AM# Then

                        ' SaveUserPassword stores PasswordSetDate with no time part, so the expiry
                        ' is a midnight value and the difference from Today is a whole number of
                        ' days.
                        retval = datLast.Subtract(Today).Days

                    End If

                End If
            Catch ex As Exception
                retval = 200
                Throw ex
            Finally
                If Not (DBHelper.inTransaction) AndAlso _
               DBHelper.DatabaseConnection.State = ConnectionState.Open Then _
                DBHelper.DatabaseConnection.Close()
            End Try
            Return retval
        End Function
        ''' <summary>
        ''' Returns a business object that represents Roles / Permissions for a given user id.
        ''' </summary>
        ''' <param name="userId">The user id of the Roles to retrieve.</param>
        ''' <returns>Roles business object.</returns>
        ''' <remarks></remarks>
        Public Function GetRoles(ByVal userId As String, ByVal locationId As Integer) As Roles
            Dim roles As Roles
            Dim filters As Filters
            Dim listItems As FeaturePermissionListItems
            Try
                roles = New Roles()
                filters = New Filters()
                listItems = New FeaturePermissionListItems()
                ' For an Integer, Nothing is 0, so a locationId of 0 selects the all-roles branch
                ' even when a userId is given.
                If Not userId = String.Empty And Not locationId = Nothing Then
                    filters.Add(New Filter("UserId", OperatorType.Equals, userId), ComparerType.[And])
                    filters.Add(New Filter("LocationId", OperatorType.Equals, locationId), ComparerType.[And])
                    ' This changes TableName on the mapping that GetMappings returns, and the
                    ' change stays for later callers. SaveRole and DeleteRole therefore switch to
                    ' GetNewMappings before they write.
                    RoleMapping.GetMappings.TableName = "V_Roles"
                    DBHelper.Search(RoleMapping.GetMappings(), roles, filters)
                    For Each role As Role In roles
                        ' Makes one stored-procedure call per role, so the cost grows with the
                        ' number of roles the user holds at the location.
                        listItems = GetRolePermissions(role.RoleId)
                        role.FeaturePermissionListItems = listItems
                    Next
                Else
                    RoleMapping.GetMappings.TableName = "Role"
                    DBHelper.Search(RoleMapping.GetMappings(), roles)

                End If
                Return roles
            Catch ex As Exception
                Throw ex
            Finally
                ' The Return value was already taken before this Finally runs, so setting the
                ' locals to Nothing does not affect what the caller receives.
                roles = Nothing
                listItems = Nothing
                filters = Nothing
                If Not (DBHelper.inTransaction) AndAlso
                DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End Try

        End Function
        ''' <summary>
        ''' Fetches one role's permissions through the stored-procedure overload and turns each row
        ''' of its FeaturePermissionListItem table into a FeaturePermissionListItem. It returns
        ''' Nothing, not an empty collection, when no DataSet or no such table comes back.
        ''' </summary>
        Public Function GetRolePermissions(roleID As Integer) As FeaturePermissionListItems
            Dim ds As DataSet = Nothing

            Try
                ' Passing Nothing for the second argument makes the overload leave out
                ' @pUseSingleTableView, so the procedure uses its own default for it.
                ds = GetRolePermissions(CStr(roleID), Nothing)

                ' The table is found by type name because the overload sends that name as
                ' @pTableNames, and the procedure is expected to name its result table
                ' accordingly.
                If (ds IsNot Nothing) AndAlso ds.Tables.Contains(GetType(FeaturePermissionListItem).Name) Then
                    Dim featurePermissionListItems As New FeaturePermissionListItems()
                    For Each dr As DataRow In ds.Tables(GetType(FeaturePermissionListItem).Name).Rows
                        featurePermissionListItems.Add(New FeaturePermissionListItem(dr))
                    Next

                    Return featurePermissionListItems
                End If

            Catch ex As Exception
                Throw ex
            Finally
                If ds IsNot Nothing Then
                    ' The DataSet is disposed only after every row has been read into the new
                    ' items.
                    ds.Dispose()
                    ds = Nothing
                End If
            End Try

            Return Nothing
        End Function


        ''' <summary>
        ''' Runs dbo.uspSecurityGetRolePermissions and returns its DataSet after
        ''' DBUtil.TransformDataSet. Each optional parameter is added only when it has a usable
        ''' value, so any parameter left out falls back to the procedure's own default.
        ''' </summary>
        Public Function GetRolePermissions(Optional pRoleIDs As String = Nothing, Optional pUseSingleTableView As Object = Nothing) As DataSet
            Dim sqlCommand As SqlClient.SqlCommand = Nothing

            Try
                ' Set command parameters
                sqlCommand = New SqlClient.SqlCommand("dbo.uspSecurityGetRolePermissions")
                sqlCommand.CommandType = CommandType.StoredProcedure

                If pRoleIDs IsNot Nothing AndAlso pRoleIDs.Length > 0 Then
                    sqlCommand.Parameters.Add("@pRoleIDs", SqlDbType.VarChar).Value = pRoleIDs
                End If

                ' The flag is declared Object so that callers can leave it out entirely; a value
                ' that is not Boolean is ignored just as Nothing is.
                If pUseSingleTableView IsNot Nothing AndAlso TypeOf pUseSingleTableView Is Boolean Then
                    ' A VB True is -1 as a number, and masking with 1 turns it into bit 1. False
                    ' gives 0.
                    sqlCommand.Parameters.Add("@pUseSingleTableView", SqlDbType.Bit).Value = CByte(pUseSingleTableView And 1)
                End If

                ' The dataset and table names come from the type names FeaturePermissionListItems
                ' and FeaturePermissionListItem, so renaming either class changes the names the
                ' procedure receives and the table name callers look up.
                sqlCommand.Parameters.Add("@pDatasetName", SqlDbType.VarChar).Value = GetType(FeaturePermissionListItems).Name
                sqlCommand.Parameters.Add("@pTableNames", SqlDbType.VarChar).Value = GetType(FeaturePermissionListItem).Name

                ' Both branches make the same call. The first also enlists the command in the open
                ' SqlTransaction, which SqlClient requires of any command run on a connection that
                ' has a pending local transaction.
                If DBHelper.inTransaction Then
                    ' in transaction
                    sqlCommand.Transaction = CType(DBHelper.Transaction, SqlClient.SqlTransaction)
                    Return DBUtil.TransformDataSet(DBUtil.ExecuteDataSet(sqlCommand, CType(DBHelper.DatabaseConnection, SqlClient.SqlConnection)), 0, True)
                Else
                    ' no transaction
                    Return DBUtil.TransformDataSet(DBUtil.ExecuteDataSet(sqlCommand, CType(DBHelper.DatabaseConnection, SqlClient.SqlConnection)), 0, True)
                End If

            Catch ex As Exception
                ' A failure here rolls back the caller's whole transaction, not just this call.
                ' For example, an error in DeleteRole's permission lookup undoes everything that
                ' DeleteRole has done so far.
                If DBHelper.inTransaction Then DBHelper.RollbackTrans()
                Throw ex

            Finally
                If Not (DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
                If sqlCommand IsNot Nothing Then
                    sqlCommand.Dispose()
                    sqlCommand = Nothing
                End If
            End Try
        End Function

        ''' <summary>
        ''' Returns the single MacAddress whose Address equals the argument. An empty argument
        ''' raises ArgumentException, and zero or several matches raise
        ''' MachineAuthenticationException.
        ''' </summary>
        Public Function GetMacAddress(ByVal macAddress As String) As MacAddress
            Dim filters As Filters

            Try
                If macAddress.Length = 0 Then
                    Throw New ArgumentException("Argument must have length greater than zero.", "macAddress")
                End If

                filters = New Filters
                filters.Add(New Filter("Address", OperatorType.Equals, macAddress), ComparerType.[And])
                Dim macAddressItems As New MacAddresses
                DBHelper.Search(MacAddressMapping.GetMappings(), macAddressItems, filters)

                ' Requiring exactly one match keeps a duplicated address from authenticating as
                ' either machine.
                If macAddressItems.Count <> 1 Then
                    Throw New MachineAuthenticationException(macAddress)
                End If

                Return macAddressItems(0)
            Catch ex As Exception
                Throw ex
            Finally
                filters = Nothing
                If Not (DBHelper.inTransaction) AndAlso _
                DBHelper.DatabaseConnection.State = ConnectionState.Open Then _
                DBHelper.DatabaseConnection.Close()
            End Try

        End Function

        ''' <summary>
        ''' A non-empty userId returns that user's locations through UserLocationMapping; otherwise
        ''' every location is returned through LocationMapping.
        ''' </summary>
        Public Function GetLocations(ByVal userId As String) As Locations

            Dim filters As New Filters
            Dim locations As New Locations


            Try

                ' VB string comparison treats Nothing as equal to String.Empty, so a Nothing
                ' userId also returns all locations.
                If userId <> String.Empty Then
                    filters.Add(New Filter("UserId", OperatorType.Equals, userId), ComparerType.[And])
                    DBHelper.Search(UserLocationMapping.GetMappings(), locations, filters)
                Else
                    DBHelper.Search(LocationMapping.GetMappings(), locations)
                End If
            Catch ex As Exception
                Throw ex
            Finally
                filters = Nothing
                If Not (DBHelper.inTransaction) AndAlso _
                DBHelper.DatabaseConnection.State = ConnectionState.Open Then _
                DBHelper.DatabaseConnection.Close()
            End Try

            Return locations

        End Function

        ''' <summary>
        ''' Saves the user outside any transaction and then, when the business rule is on, passes
        ''' the change to the communication queue.
        ''' </summary>
        Public Sub SaveUser(ByVal user As User)
            Try

                ' NOTE: NO TRANSACTIONS  !!!

                DBHelper.Save(user)

                ' The save has already been written by this point, so if the communication step
                ' fails, the exception reaches the caller but the saved user remains.
                Dim qc As New QueuedCommunicationOfUsers
                If qc.IsCommunicationTurnedOnBasedOnBusinessRule Then
                    qc.CommunicateChange(user)
                End If

            Catch ex As Exception
                Throw ex
            Finally
                If Not (DBHelper.inTransaction) AndAlso _
                DBHelper.DatabaseConnection.State = ConnectionState.Open Then _
                DBHelper.DatabaseConnection.Close()
            End Try

        End Sub

        ''' <summary>
        ''' Returns the clinics of one agency by filtering ClinicListItemMapping on AgencyId.
        ''' </summary>
        Public Function GetAgencyClinics(ByVal agencyId As String) As ClinicListItems

            Dim listItems As New ClinicListItems
            Dim filters As New Filters

            Try

                filters.Add(New Filter("AgencyId", OperatorType.Equals, agencyId), ComparerType.[And])
                DBHelper.Search(ClinicListItemMapping.GetMappings(), listItems, filters)

            Catch ex As Exception
                Throw ex
            Finally

                filters = Nothing

                If Not (DBHelper.inTransaction) AndAlso _
                DBHelper.DatabaseConnection.State = ConnectionState.Open Then _
                DBHelper.DatabaseConnection.Close()
            End Try

            Return listItems

        End Function

        ''' <summary>
        ''' Returns every row reachable through SystemRoleMapping, with no filter.
        ''' </summary>
        Public Function GetSystemRoles() As Roles
            Dim roles As Roles = New Roles()
            Try
                DBHelper.Search(SystemRoleMapping.GetMappings(), roles)

            Catch ex As Exception
                Throw ex
            Finally
                If Not (DBHelper.inTransaction) AndAlso _
                DBHelper.DatabaseConnection.State = ConnectionState.Open Then _
                DBHelper.DatabaseConnection.Close()
            End Try
            Return roles
        End Function
        ''' <summary>
        ''' Loads the profile by UserId and attaches its location-role assignments when there are
        ''' any. When the profile is locked, it either clears an expired lockout and saves that
        ''' change, or sets the minutes left. Example: LockoutMinutes 30 and a lockout 12 minutes
        ''' ago give LockedOutMinutesLeft 18, while a lockout 30 or more minutes ago unlocks the
        ''' profile.
        ''' </summary>
        Public Function GetUserProfile(ByVal userId As String) As UserProfile
            Dim userProfile As New UserProfile
            Dim filters As New Filters
            Dim userLocationRoleListItems As New UserLocationRoleListItems

            Try
                userProfile.UserId = userId
                DBHelper.Load(userProfile)

                filters.Add(New Filter("UserId", OperatorType.Equals, userProfile.UserId), ComparerType.[And])
                DBHelper.Search(UserLocationRoleItemMapping.GetMappings(), userLocationRoleListItems, filters)

                ' With no assignments, the profile keeps whatever list it was created with.
                If userLocationRoleListItems.Count > 0 Then
                    userProfile.UserLocationRoleListItems = userLocationRoleListItems
                End If

                If userProfile.IsLockedOut Then
                    Dim securitySettings As New WIC.Common.SecuritySettings
                    Dim securitySetting As New WIC.Common.SecuritySetting
                    Dim lngDiffMinutes As Integer

                    ' Only the first security-settings row is used. If the table is empty, a
                    ' locked profile stays locked and LockedOutMinutesLeft is not set.
                    securitySettings = GetSecuritySettings()
                    If Not securitySettings Is Nothing AndAlso securitySettings.Count > 0 Then
                        securitySetting = securitySettings(0)
                        ' Counts whole minutes from the recorded lockout time to now, and the
                        ' result is compared with the configured lockout length.
                        lngDiffMinutes = CInt(Microsoft.VisualBasic.DateDiff(Microsoft.VisualBasic.DateInterval.Minute, userProfile.LockedOutDtTm, Now))
                        If lngDiffMinutes >= securitySetting.LockoutMinutes Then

                            userProfile.IsLockedOut = False
                            ' SetLockedOutDtTm is cleared before saving so that SaveUserProfile
                            ' does not stamp LockedOutDtTm with the current time again.
                            userProfile.SetLockedOutDtTm = False
                            userProfile.LockedOutDtTm = Nothing
                            ' SaveUserProfile opens its own transaction, deletes and rewrites this
                            ' user's UserLocationRole rows from the list loaded above, and passes
                            ' the change on to the communication queue. Reading a locked profile
                            ' can therefore cause writes.
                            SaveUserProfile(userProfile, True)

                        Else

                            userProfile.LockedOutMinutesLeft = securitySetting.LockoutMinutes - lngDiffMinutes

                        End If 'Last failed attempt was longer than allowed lockout time

                    End If 'found a settings in the SecuritySettings table


                End If 'IsLockedOut = true



            Catch ex As Exception

                Throw ex
            Finally
                userLocationRoleListItems = Nothing
                filters = Nothing
                If Not (DBHelper.inTransaction) AndAlso _
                DBHelper.DatabaseConnection.State = ConnectionState.Open Then _
                DBHelper.DatabaseConnection.Close()
            End Try

            Return userProfile

        End Function
        ''' <summary>
        ''' Returns the profiles of users who hold, through some role, a permission on FeatureID at
        ''' an access level of AccessLevelID or higher. When LocationID is positive, only role
        ''' assignments at that location count. Example: FeatureID 5, AccessLevelID 2 and LocationID
        ''' 0 return every user with any role granting level 2 or above on feature 5.
        ''' </summary>
        Public Function GetUsersWithPermission(ByVal FeatureID As Integer, ByVal AccessLevelID As Integer, ByVal LocationID As Integer) As UserProfiles
            Dim userProfiles As New UserProfiles
            Dim filters As New Filters
            Dim sSQL As String = ""
            Try

                sSQL = ""
                sSQL = sSQL & String.Format(" Select * from USERPROFILE") & vbCrLf
                sSQL = sSQL & String.Format(" where USERID in (") & vbCrLf
                sSQL = sSQL & String.Format("select distinct userid from USERLOCATIONROLE where ROLEID  in") & vbCrLf
                sSQL = sSQL & String.Format("( select ROLEID from ROLEPERMISSION where PERMISSIONID in") & vbCrLf
                ' All three values are Integers, so String.Format puts only digits into the SQL.
                sSQL = sSQL & String.Format("(select PERMISSIONID from PERMISSION where FEATUREID = {0} AND ACCESSLEVELID >= {1})", FeatureID, AccessLevelID) & vbCrLf
                sSQL = sSQL & String.Format(")") & vbCrLf

                If LocationID > 0 Then
                    ' This clause lands inside the USERLOCATIONROLE subquery, after the ROLEID IN
                    ' list has closed, so it limits which assignments count and not which profiles
                    ' are read.
                    sSQL = sSQL & String.Format("And ( LOCATIONID={0})", LocationID) & vbCrLf
                End If

                ' Closes the USERID IN list opened by the second line of the query.
                sSQL = sSQL & String.Format(" ) ") & vbCrLf

                ' The hand-built SQL is run by modDBHelper.Load, which fills the collection from
                ' the result rows.
                modDBHelper.Load(DBHelper, sSQL, userProfiles)
                Return userProfiles


            Catch ex As Exception
                Throw ex
            Finally
                filters = Nothing
                If Not (DBHelper.inTransaction) AndAlso _
                DBHelper.DatabaseConnection.State = ConnectionState.Open Then _
                DBHelper.DatabaseConnection.Close()
            End Try


        End Function


        ''' <summary>
        ''' Returns the user's location-role assignments, using the same query that GetUserProfile
        ''' runs, but without loading the profile.
        ''' </summary>
        Public Function GetStaffingAssignments(ByVal userId As String) As UserLocationRoleListItems

            Dim filters As New Filters
            Dim userLocationRoleListItems As New UserLocationRoleListItems

            Try

                filters.Add(New Filter("UserId", OperatorType.Equals, userId), ComparerType.[And])
                DBHelper.Search(UserLocationRoleItemMapping.GetMappings(), userLocationRoleListItems, filters)

            Catch ex As Exception
                Throw ex
            Finally
                filters = Nothing
                If Not (DBHelper.inTransaction) AndAlso _
                DBHelper.DatabaseConnection.State = ConnectionState.Open Then _
                DBHelper.DatabaseConnection.Close()
            End Try

            Return userLocationRoleListItems

        End Function

        ''' <summary>
        ''' Replaces a user's password. GetUserProfile may clear an expired lockout first, so this
        ''' call can also save that change.
        ''' </summary>
        Public Sub SaveNewPassword(ByVal UserName As String, ByVal EncryptedPassword As String)
            Dim userProfile As UserProfile
            userProfile = GetUserProfile(UserName)
            ' The current password must be copied to OldPassword before Password is overwritten,
            ' because SaveUserPassword writes OldPassword into the password history.
            userProfile.OldPassword = userProfile.Password
            userProfile.Password = EncryptedPassword
            SaveUserPassword(userProfile)

        End Sub
        ''' <summary>
        ''' Saves the profile together with a PasswordHistory row holding the previous password,
        ''' both in one transaction. After the commit, the change is queued for communication when
        ''' the rule is on. BeginTrans is called before the Try, so if it fails, no rollback is
        ''' attempted.
        ''' </summary>
        Public Sub SaveUserPassword(ByVal userProfile As UserProfile)

            DBHelper.BeginTrans()
            Try
                ' Converting Today to its short date string and back leaves a date with no time
                ' part, which is what DaysUntilUserMustChangePassword counts whole days from.
                userProfile.PasswordSetDate = CDate(Microsoft.VisualBasic.DateAndTime.Today.ToShortDateString())
                userProfile.ModifyDate = Now

                Dim passwordHistory As New PasswordHistory
                passwordHistory.UserID = userProfile.UserId
                passwordHistory.Password = userProfile.OldPassword

                ' The profile and its history row are committed together, so either both are
                ' stored or neither is.
                DBHelper.Save(userProfile)
                DBHelper.Save(passwordHistory)

                DBHelper.CommitTrans()

                Dim qc As New QueuedCommunicationOfUsers
                If qc.IsCommunicationTurnedOnBasedOnBusinessRule Then
                    qc.CommunicateChange(userProfile)
                End If

            Catch ex As Exception
                DBHelper.RollbackTrans()
                Throw ex
            Finally
                If Not (DBHelper.inTransaction) AndAlso _
                DBHelper.DatabaseConnection.State = ConnectionState.Open Then _
                DBHelper.DatabaseConnection.Close()
            End Try
        End Sub

        ''' <summary>
        ''' Saves the profile and replaces all of its UserLocationRole rows in one transaction, then
        ''' optionally passes the change on. When SetLockedOutDtTm is set, the lockout time is
        ''' stamped now, and nothing is written unless a UserProfile row for that UserId already
        ''' exists. In that case the transaction simply commits empty.
        ''' </summary>
        Public Sub SaveUserProfile(ByVal userProfile As UserProfile, Optional ByVal CommunicateChangeExternally As Boolean = True)
            Dim rc As Boolean = True

            DBHelper.BeginTrans()
            Try

                If userProfile.SetLockedOutDtTm Then
                    userProfile.LockedOutDtTm = Now
                End If

                If userProfile.SetLockedOutDtTm Then

                    Dim lngProfileCount As Integer
                    ' The existence check runs inside the transaction, on the same connection as
                    ' the save that follows.
                    lngProfileCount = CInt(DBHelper.ExecuteScalar("select count(*) from userprofile where userid='" + Replace(userProfile.UserId, "'", "''") + "'"))

                    If lngProfileCount > 0 Then
                        rc = True
                    Else
                        rc = False
                    End If
                End If

                If rc Then
                    DBHelper.Save(userProfile)
                    ' The user's assignments are deleted and then re-inserted from the list, so
                    ' the list is the full new set: an empty list leaves the user with no location
                    ' roles.
                    DBHelper.ExecuteNonQuery("Delete from UserLocationRole where userid = '" + Replace(userProfile.UserId, "'", "''") + "'")

                    For Each userLocationRoleItem As UserLocationRoleListItem In userProfile.UserLocationRoleListItems
                        Dim userLocationRole As New UserLocationRole
                        userLocationRole.UserId = userProfile.UserId
                        userLocationRole.LocationId = userLocationRoleItem.LocationId
                        userLocationRole.RoleId = userLocationRoleItem.RoleId
                        DBHelper.Save(userLocationRole)
                    Next

                End If

                DBHelper.CommitTrans()

                ' GetUserProfile passes True here when it clears a lockout, so unlocking is also
                ' passed on externally.
                If CommunicateChangeExternally Then

                    Dim qc As New QueuedCommunicationOfUsers
                    If qc.IsCommunicationTurnedOnBasedOnBusinessRule Then
                        qc.CommunicateChange(userProfile)
                    End If

                End If

            Catch ex As Exception
                DBHelper.RollbackTrans()
                Throw ex
            Finally
                If Not (DBHelper.inTransaction) AndAlso _
                 DBHelper.DatabaseConnection.State = ConnectionState.Open Then _
                 DBHelper.DatabaseConnection.Close()
            End Try
        End Sub

        ''' <summary>
        ''' Loads a role by its key. CInt raises an exception when roleId is not numeric text, and
        ''' that exception is rethrown to the caller.
        ''' </summary>
        Public Function GetRole(ByVal roleId As String) As Role
            Dim role As New Role
            Try
                role.RoleId = CInt(roleId)
                DBHelper.Load(role)

            Catch ex As Exception
                Throw ex
            Finally
                If Not (DBHelper.inTransaction) AndAlso _
                DBHelper.DatabaseConnection.State = ConnectionState.Open Then _
                DBHelper.DatabaseConnection.Close()
            End Try
            Return role

        End Function
        ''' <summary>
        ''' Saves a role and its permissions in one transaction, then reloads the role. A new role,
        ''' or an existing role whose name changes in more than letter case, is rejected if the name
        ''' is already used. PermissionIds assigned by the save procedure are copied back onto the
        ''' role's items by their sequence numbers.
        ''' </summary>
        Public Function SaveRole(ByVal role As Role, ByVal pModifyUserId As String) As Role
            Dim fieldMappingsSaved As FieldMappings = Nothing
            Try
                ' The duplicate-name checks run before BeginTrans, so a rejected name leaves no
                ' transaction open.
                If role.IsNew Then
                    Dim ct As Integer = 0
                    ct = CInt(DBHelper.ExecuteScalar("select count(*) from role where rolename='" + Replace(role.Name, "'", "''") + "'"))
                    If ct > 0 Then
                        Throw New Exception("Role already exists.")
                    End If
                Else
                    ' If the name is not changed, then do not check for roles with the same name.
                    Dim nameIndex As Integer = 0
                    Dim fieldIndex As Integer
                    ' Finds the field value tracked for the Name property. If none is found,
                    ' nameIndex stays 0 and the first tracked field is used for the comparison.
                    For fieldIndex = 0 To role.FieldValues.Count - 1
                        If (role.FieldValues(fieldIndex).PropertyName = "Name") Then
                            nameIndex = fieldIndex
                            Exit For
                        End If
                    Next

                    ' Both names are upper-cased, so renaming "Admin" to "ADMIN" skips the
                    ' duplicate check.
                    If (role.Name.ToUpper() <> role.FieldValues(nameIndex).OriginalValue.ToString().ToUpper()) Then
                        Dim ct As Integer = 0
                        ct = CInt(DBHelper.ExecuteScalar("select count(*) from role where rolename='" + Replace(role.Name, "'", "''") + "'"))
                        If ct > 0 Then
                            Throw New Exception("Role already exists.")
                        End If
                    End If

                End If

                DBHelper.BeginTrans()

                ' save role
                fieldMappingsSaved = role.FieldMappings
                ' The role is saved with the mappings from GetNewMappings, because GetRoles may
                ' have pointed the shared mappings at V_Roles. The role's own mappings are
                ' restored right after the save.
                role.FieldMappings = RoleMapping.GetNewMappings()
                DBHelper.Save(role)
                role.FieldMappings = fieldMappingsSaved

                ' save permissions
                If Not role.FeaturePermissionListItems Is Nothing AndAlso role.FeaturePermissionListItems.Count > 0 Then
                    Dim sqlXMLTranslator As New Translator()
                    Dim pXML As String = Nothing

                    ' toXML fills pXML through its second argument. SaveRolePermissions reads the
                    ' XML at the /FeaturePermissionListItems/FeaturePermissionListItem path.
                    sqlXMLTranslator.toXML(role.FeaturePermissionListItems, pXML)

                    ' Passing False sends @pUseSingleTableView as 0. The call runs inside this
                    ' transaction, and a failure in it rolls the transaction back.
                    Dim ds As DataSet = SaveRolePermissions(CStr(role.RoleId), pXML, pModifyUserId, False)
                    Try

                        If (ds IsNot Nothing) AndAlso ds.Tables.Contains(GetType(FeaturePermissionListItem).Name) Then
                            For Each dr As DataRow In ds.Tables(GetType(FeaturePermissionListItem).Name).Rows
                                ' SequenceId is used as a zero-based index into the role's items,
                                ' and out-of-range rows are skipped. Example: with 3 items, rows
                                ' with SequenceId 0 to 2 set PermissionId, and a row with
                                ' SequenceId 3 is ignored.
                                If dr("SequenceId") < role.FeaturePermissionListItems.Count Then
                                    role.FeaturePermissionListItems(CInt(dr("SequenceId"))).PermissionId = CInt(dr("PermissionId"))

                                End If
                            Next
                        End If


                    Finally
                        If ds IsNot Nothing Then
                            ds.Dispose()
                        End If
                    End Try

                End If

                DBHelper.CommitTrans()
                ' The reload after the commit refreshes the role through its restored mappings.
                DBHelper.Load(role)

            Catch ex As Exception
                ' The check is needed because SaveRolePermissions may have rolled back already,
                ' and the duplicate-name checks throw before any transaction begins.
                If DBHelper.inTransaction Then
                    DBHelper.RollbackTrans()
                End If
                Throw ex
            Finally
                If Not (DBHelper.inTransaction) AndAlso _
                DBHelper.DatabaseConnection.State = ConnectionState.Open Then _
                DBHelper.DatabaseConnection.Close()
            End Try

            Return role

        End Function
        ''' <summary>
        ''' Runs dbo.uspSecuritySaveRolePermissions with the role id, the permissions XML, the
        ''' modifying user and the optional single-table flag. Each parameter is sent only when it
        ''' has a usable value. It returns the procedure's DataSet, whose FeaturePermissionListItem
        ''' table carries SequenceId and PermissionId pairs for SaveRole.
        ''' </summary>
        Public Function SaveRolePermissions(Optional pRoleId As String = Nothing, Optional pXML As String = Nothing, Optional pModifyUserId As String = Nothing, Optional pUseSingleTableView As Object = Nothing) As DataSet
            Dim sqlCommand As SqlClient.SqlCommand = Nothing

            Try
                ' Set command parameters
                sqlCommand = New SqlClient.SqlCommand("dbo.uspSecuritySaveRolePermissions")
                sqlCommand.CommandType = CommandType.StoredProcedure

                If pRoleId IsNot Nothing AndAlso pRoleId.Length > 0 Then
                    sqlCommand.Parameters.Add("@pRoleId", SqlDbType.VarChar).Value = pRoleId
                End If

                If pXML IsNot Nothing AndAlso pXML.Length > 0 Then
                    sqlCommand.Parameters.Add("@pXML", SqlDbType.VarChar).Value = pXML
                End If
                ' Always sent. Built from the two type names, it gives
                ' "/FeaturePermissionListItems/FeaturePermissionListItem", which matches the XML
                ' that Translator.toXML writes for the collection.
                sqlCommand.Parameters.Add("@pXMLPath", SqlDbType.VarChar).Value = "/" + GetType(FeaturePermissionListItems).Name + "/" + GetType(FeaturePermissionListItem).Name

                If pModifyUserId IsNot Nothing AndAlso pModifyUserId.Length > 0 Then
                    sqlCommand.Parameters.Add("@pModifyUserId", SqlDbType.VarChar).Value = pModifyUserId
                End If

                If pUseSingleTableView IsNot Nothing AndAlso TypeOf pUseSingleTableView Is Boolean Then
                    sqlCommand.Parameters.Add("@pUseSingleTableView", SqlDbType.Bit).Value = CByte(pUseSingleTableView And 1)
                End If

                sqlCommand.Parameters.Add("@pDatasetName", SqlDbType.VarChar).Value = GetType(FeaturePermissionListItems).Name
                sqlCommand.Parameters.Add("@pTableNames", SqlDbType.VarChar).Value = GetType(FeaturePermissionListItem).Name

                ' As in GetRolePermissions, the command is enlisted in the open transaction so
                ' that it can run on that connection.
                If DBHelper.inTransaction Then
                    ' in transaction
                    sqlCommand.Transaction = CType(DBHelper.Transaction, SqlClient.SqlTransaction)
                    Return DBUtil.TransformDataSet(DBUtil.ExecuteDataSet(sqlCommand, CType(DBHelper.DatabaseConnection, SqlClient.SqlConnection)), 0, True)

                Else
                    ' no transaction
                    Return DBUtil.TransformDataSet(DBUtil.ExecuteDataSet(sqlCommand, CType(DBHelper.DatabaseConnection, SqlClient.SqlConnection)), 0, True)
                End If

            Catch ex As Exception
                ' Rolls back the caller's transaction when the procedure fails, which is why
                ' SaveRole checks inTransaction before it rolls back.
                If DBHelper.inTransaction Then DBHelper.RollbackTrans()
                Throw ex

            Finally
                If Not (DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
                If sqlCommand IsNot Nothing Then
                    sqlCommand.Dispose()
                    sqlCommand = Nothing
                End If
            End Try
        End Function
        ''' <summary>
        ''' Deletes a role in one transaction: first its role-permission rows, then every
        ''' UserLocationRole row that uses it, and last the role itself.
        ''' </summary>
        Public Sub DeleteRole(ByVal role As Role)
            Try

                Dim rolePermissions As FeaturePermissionListItems

                DBHelper.BeginTrans()

                ' Remove all permissions first.
                rolePermissions = GetRolePermissions(role.RoleId)
                Dim i As Integer
                Dim rolePermission As RolePermission

                For i = 0 To rolePermissions.Count - 1
                    rolePermission = New RolePermission()
                    rolePermission.RoleId = role.RoleId
                    rolePermission.PermissionId = rolePermissions(i).PermissionId
                    ' Each RolePermission is loaded by its RoleId and PermissionId pair. A pair
                    ' whose Load leaves IsNew set is skipped rather than deleted.
                    DBHelper.Load(rolePermission)
                    If Not rolePermission.IsNew Then
                        DBHelper.Delete(rolePermission)
                    End If
                Next

                Dim rroleDelete As Role = New Role
                ' The role is loaded and deleted with the mappings from GetNewMappings, as SaveRole
                ' saves it: GetRoles leaves the shared mappings on the V_Roles view.
                rroleDelete.FieldMappings = RoleMapping.GetNewMappings()
                rroleDelete.RoleId = role.RoleId
                DBHelper.Load(rroleDelete)

                ' User - Role relationships have to be removed as part of the Role deletion.
                Dim userLocationRoles As New UserLocationRoles
                Dim filters As New Filters()
                filters.Add(New Filter("RoleId", OperatorType.Equals, rroleDelete.RoleId), ComparerType.[And])
                DBHelper.Search(UserLocationRoleMapping.GetMappings(), userLocationRoles, filters)

                ' User assignments are removed before the role row, so no UserLocationRole row is
                ' left pointing at a deleted role.
                For Each userLocationRole As UserLocationRole In userLocationRoles
                    DBHelper.Delete(userLocationRole)
                Next

                DBHelper.Delete(rroleDelete)
                DBHelper.CommitTrans()

            Catch ex As Exception
                DBHelper.RollbackTrans()
                Throw ex
            Finally
                If Not (DBHelper.inTransaction) AndAlso _
                DBHelper.DatabaseConnection.State = ConnectionState.Open Then _
                DBHelper.DatabaseConnection.Close()
            End Try

        End Sub

        ''' <summary>
        ''' Loads a role by id and attaches its permissions. The permissions may be Nothing when the
        ''' procedure returns no permission table.
        ''' </summary>
        Public Function GetRoleProfile(ByVal roleId As Integer) As Role

            Dim role As New Role

            Try
                role.RoleId = roleId
                DBHelper.Load(role)
                role.FeaturePermissionListItems = GetRolePermissions(roleId)
                Return role
            Catch ex As Exception
                Throw ex
            Finally
                If Not (DBHelper.inTransaction) AndAlso
                DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End Try

        End Function
        ''' <summary>
        ''' Gets a list of access levels.
        ''' </summary>
        ''' <returns>An AccessLevels business object.</returns>
        ''' <remarks></remarks>
        Public Function GetAccessLevels() As AccessLevels

            ' Returns every access level from AccessLevelMapping, with no filter.
            Dim lev As New AccessLevels

            Try
                DBHelper.Search(AccessLevelMapping.GetMappings(), lev)
                Return lev
            Catch ex As Exception
                Throw ex
            Finally
                If Not (DBHelper.inTransaction) AndAlso
                DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End Try

        End Function

        ''' <summary>
        ''' Gets a list of features.
        ''' </summary>
        ''' <returns>A Features business object.</returns>
        ''' <remarks></remarks>
        Public Function GetFeatures() As Features

            ' Returns every feature from FeatureMapping, with no filter.
            Dim lev As New Features

            Try
                DBHelper.Search(FeatureMapping.GetMappings(), lev)
                Return lev
            Catch ex As Exception
                Throw ex
            Finally
                If Not (DBHelper.inTransaction) AndAlso
                DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End Try

        End Function

        ''' <summary>
        ''' Returns every user profile, with no filter and without location roles attached.
        ''' </summary>
        Public Function GetUserProfiles() As UserProfiles
            Dim userProfiles As New UserProfiles

            Dim userLocationRoleListItems As New UserLocationRoleListItems

            Try
                DBHelper.Search(Mapping.UserProfileMapping.GetMappings(), userProfiles)
                Return userProfiles
            Catch ex As Exception
                Throw ex
            Finally
                If Not (DBHelper.inTransaction) AndAlso
                DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End Try

        End Function

        ''' <summary>
        ''' Deletes the user's location-role rows and then the profile, in one transaction. When the
        ''' rule is on, the in-memory profile is afterwards sent to the communication queue marked
        ''' inactive. The receiver therefore sees a deactivation, not a deletion.
        ''' </summary>
        Public Sub DeleteUserProfile(ByVal userId As String)

            Try
                DBHelper.BeginTrans()

                Dim userProfile As UserProfile

                ' Remove associations between the user to be deleted, and any locations.

                ' Get all user-location associations for the user.
                Dim userLocationRoles As New UserLocationRoles
                Dim filters As New Filters
                filters.Add(New Filter("UserId", OperatorType.Equals, userId), ComparerType.[And])
                DBHelper.Search(UserLocationRoleMapping.GetMappings(), userLocationRoles, filters)
                filters = Nothing

                For Each userLocationRole As UserLocationRole In userLocationRoles
                    DBHelper.Delete(userLocationRole)
                Next

                ' now delete the user.
                userProfile = New UserProfile()
                userProfile.UserId = userId
                ' The profile is loaded before it is deleted so that the object passed on later
                ' carries the user's stored values.
                DBHelper.Load(userProfile)
                DBHelper.Delete(userProfile)

                DBHelper.CommitTrans()

                Dim qc As New QueuedCommunicationOfUsers
                If qc.IsCommunicationTurnedOnBasedOnBusinessRule Then
                    ' mark the user as not active before communicating.
                    userProfile.IsActive = False
                    qc.CommunicateChange(userProfile)
                End If

            Catch ex As Exception
                DBHelper.RollbackTrans()
                Throw ex
            Finally
                If Not (DBHelper.inTransaction) AndAlso _
                DBHelper.DatabaseConnection.State = ConnectionState.Open Then _
                DBHelper.DatabaseConnection.Close()
            End Try

        End Sub

        ''' <summary>
        ''' Counts SYSTEMACCESSLOG rows within an optional date range and for an optional user, and
        ''' returns the count as text. A date equal to Nothing, the default Date value, leaves that
        ''' bound out. Example: a fromDate, no toDate and a userId give "WHERE A.DateUsed &gt;=
        ''' '...' AND A.UserId = '...'".
        ''' </summary>
        Public Function GetAccessLogItemsCount( _
            ByVal userId As String, _
            ByVal fromDate As Date, _
            ByVal toDate As Date _
            ) As String
            Dim nsTranslator As New Translator

            Dim ReturnValue As String

            Dim filters As New Filters
            Try
                Dim sSql As New StringBuilder()

                Dim ds As New DataSet

                sSql.Append("SELECT COUNT(*) AS [RecordCount]" & vbCrLf)
                sSql.Append("FROM   SYSTEMACCESSLOG    A" & vbCrLf)

                ' WHERE is added only when at least one condition follows, and each condition
                ' appends AND only when another condition comes after it.
                If ((fromDate <> Nothing) Or (toDate <> Nothing) Or (userId <> String.Empty)) Then

                    sSql.Append("WHERE      " & vbCrLf)

                End If

                If fromDate <> Nothing Then
                    ' CStr formats the date in the current culture, and the server must parse that
                    ' text as a date.
                    sSql.Append("       A.DateUsed   >= '" & CStr(fromDate) & "'")
                    If toDate <> Nothing Or userId <> String.Empty Then
                        sSql.Append("    AND" & vbCrLf)
                    Else
                        sSql.Append(" " & vbCrLf)
                    End If
                End If

                If toDate <> Nothing Then
                    sSql.Append("       A.DateUsed   <= '" & CStr(toDate) & "'")
                    If userId <> String.Empty Then
                        sSql.Append("    AND" & vbCrLf)
                    Else
                        sSql.Append(" " & vbCrLf)
                    End If
                End If

                If userId <> String.Empty Then
                    sSql.Append("       A.UserId   = '" & Replace(userId, "'", "''") & "'" & vbCrLf)
                End If


                ds = DBHelper.ExecuteDataSet(sSql.ToString())

                ' COUNT(*) always returns one row, so row 0 exists even when nothing matches.
                ReturnValue = CStr(ds.Tables(0).Rows(0).Item("RecordCount"))

            Catch ex As Exception
                Throw ex
            Finally
                nsTranslator = Nothing
                filters = Nothing
                If Not (DBHelper.inTransaction) AndAlso _
                DBHelper.DatabaseConnection.State = ConnectionState.Open Then _
                DBHelper.DatabaseConnection.Close()
            End Try

            Return ReturnValue
        End Function 'GetAccessLogItemsCount

        ''' <summary>
        ''' Returns access-log entries for an optional user and date range. With getTop, a
        ''' hand-built query returns at most 5000 rows, newest DateUsed first and then newest
        ''' ApplicationStart, and maps each column by hand. Otherwise the same conditions become
        ''' Filters for a mapped search that has no row limit and no set order.
        ''' </summary>
        Public Function GetAccessLogItems( _
            ByVal userId As String, _
            ByVal fromDate As Date, _
            ByVal toDate As Date, _
            Optional ByVal getTop As Boolean = False) As AccessLogItems

            Dim nsTranslator As New Translator

            Dim accessLogItems As New AccessLogItems

            Dim filters As New Filters

            Try
                If getTop Then
                    Dim sSql As New StringBuilder()
                    Dim ds As New DataSet

                    sSql.Append("SELECT TOP 5000 " & vbCrLf)
                    sSql.Append("       A.LogEntryId," & vbCrLf)
                    sSql.Append("       A.AgencyId," & vbCrLf)
                    sSql.Append("       A.ServiceSiteId," & vbCrLf)
                    sSql.Append("       A.UserId," & vbCrLf)
                    sSql.Append("       A.ApplicationStart," & vbCrLf)
                    sSql.Append("       A.ApplicationEnd," & vbCrLf)
                    sSql.Append("       A.DateUsed," & vbCrLf)
                    sSql.Append("       A.ApplicationName," & vbCrLf)
                    sSql.Append("       A.MachineId," & vbCrLf)
                    sSql.Append("       A.CreateUserId," & vbCrLf)
                    sSql.Append("       A.CreateDTTM," & vbCrLf)
                    sSql.Append("       A.ModifyUserId," & vbCrLf)
                    sSql.Append("       A.MODIFYDTTM" & vbCrLf)
                    sSql.Append("FROM   SYSTEMACCESSLOG    A" & vbCrLf)

                    ' The same WHERE and AND assembly as in GetAccessLogItemsCount, so the two
                    ' methods count and list the same rows.
                    If ((fromDate <> Nothing) Or (toDate <> Nothing) Or (userId <> String.Empty)) Then

                        sSql.Append("WHERE      " & vbCrLf)

                    End If

                    If fromDate <> Nothing Then
                        sSql.Append("       A.DateUsed   >= '" & CStr(fromDate) & "'")
                        If toDate <> Nothing Or userId <> String.Empty Then
                            sSql.Append("    AND" & vbCrLf)
                        Else
                            sSql.Append(" " & vbCrLf)
                        End If
                    End If

                    If toDate <> Nothing Then
                        sSql.Append("       A.DateUsed   <= '" & CStr(toDate) & "'")
                        If userId <> String.Empty Then
                            sSql.Append("    AND" & vbCrLf)
                        Else
                            sSql.Append(" " & vbCrLf)
                        End If
                    End If

                    If userId <> String.Empty Then
                        sSql.Append("       A.UserId   = '" & Replace(userId, "'", "''") & "'" & vbCrLf)
                    End If

                    sSql.Append("ORDER BY     A.DateUsed DESC, " & " A.ApplicationStart DESC" & vbCrLf)

                    ds = DBHelper.ExecuteDataSet(sSql.ToString())


                    ' Each nullable column is copied only when it is not DBNull, so the item keeps
                    ' its default for missing values. LogEntryId is read with no such check.
                    For Each dr As DataRow In ds.Tables(0).Rows
                        Dim logEntry As New AccessLogItem

                        With logEntry
                            .LogEntryId = CInt(dr("LogEntryId"))
                            If dr("AgencyId") IsNot System.DBNull.Value Then
                                .AgencyId = CStr(dr("AgencyId"))
                            End If
                            If dr("ServiceSiteId") IsNot System.DBNull.Value Then
                                .ServiceSiteId = CStr(dr("ServiceSiteId"))
                            End If
                            If dr("UserId") IsNot System.DBNull.Value Then
                                .UserId = CStr(dr("UserId"))
                            End If
                            If dr("ApplicationStart") IsNot System.DBNull.Value Then
                                .ApplicationStart = CStr(dr("ApplicationStart"))
                            End If
                            If dr("ApplicationEnd") IsNot System.DBNull.Value Then
                                .ApplicationEnd = CStr(dr("ApplicationEnd"))
                            End If
                            If dr("DateUsed") IsNot System.DBNull.Value Then
                                .DateUsed = CDate(dr("DateUsed"))
                            End If
                            If dr("MachineId") IsNot System.DBNull.Value Then
                                .MachineId = CStr(dr("MachineId"))
                            End If
                            If dr("UserId") IsNot System.DBNull.Value Then
                                .UserId = CStr(dr("UserId"))
                            End If
                            If dr("CreateUserId") IsNot System.DBNull.Value Then
                                .CreateUserId = CStr(dr("CreateUserId"))
                            End If
                            If dr("CreateDTTM") IsNot System.DBNull.Value Then
                                .CreateDate = CDate(dr("CreateDTTM"))
                            End If
                            If dr("ModifyUserId") IsNot System.DBNull.Value Then
                                .ModifyUserId = CStr(dr("ModifyUserId"))
                            End If
                            If dr("ModifyDTTM") IsNot System.DBNull.Value Then
                                .ModifyDate = CDate(dr("ModifyDTTM"))
                            End If
                        End With

                        accessLogItems.Add(logEntry)
                    Next

                Else
                    If userId <> String.Empty Then
                        filters.Add(New Filter("UserId", OperatorType.Equals, userId), ComparerType.[And])
                    End If
                    If fromDate <> Nothing Then
                        filters.Add(New Filter("DateUsed", OperatorType.GreaterThanOrEqualTo, fromDate), ComparerType.[And])
                    End If
                    If toDate <> Nothing Then
                        filters.Add(New Filter("DateUsed", OperatorType.LessThanOrEqualTo, toDate), ComparerType.[And])
                    End If

                    ' The unfiltered Search overload is used when no condition applies, and it
                    ' returns every log entry.
                    If filters.Count = 0 Then
                        DBHelper.Search(AccessLogItemMapping.GetMappings(), accessLogItems)
                    Else
                        DBHelper.Search(AccessLogItemMapping.GetMappings(), accessLogItems, filters)
                    End If

                End If


                Return accessLogItems
            Catch ex As Exception
                Throw ex
            Finally
                nsTranslator = Nothing
                filters = Nothing
                If Not (DBHelper.inTransaction) AndAlso _
                DBHelper.DatabaseConnection.State = ConnectionState.Open Then _
                DBHelper.DatabaseConnection.Close()
            End Try

        End Function

        ''' <summary>
        ''' Deletes every log entry whose DateUsed is strictly before purgeDate. Each entry is
        ''' reloaded by LogEntryId and deleted one at a time with no transaction, so a failure
        ''' partway keeps the deletions already made.
        ''' </summary>
        Public Sub PurgeAccessLog(ByVal purgeDate As Date)

            Dim accessLogItems As New AccessLogItems
            Dim filters As New Filters

            Try
                filters.Add(New Filter("DateUsed", OperatorType.LessThan, purgeDate), ComparerType.[And])
                DBHelper.Search(AccessLogItemMapping.GetMappings(), accessLogItems, filters)

                Dim accessLogItem As New AccessLogItem

                For Each accessLogItem In accessLogItems
                    Dim deleteLogItem As New AccessLogItem
                    deleteLogItem.LogEntryId = accessLogItem.LogEntryId
                    DBHelper.Load(deleteLogItem)
                    DBHelper.Delete(deleteLogItem)
                Next

            Catch ex As Exception

                Throw ex
            Finally
                filters = Nothing
                If Not (DBHelper.inTransaction) AndAlso _
                DBHelper.DatabaseConnection.State = ConnectionState.Open Then _
                DBHelper.DatabaseConnection.Close()
            End Try


        End Sub
        ''' <summary>
        ''' Gets all remote machines defined for the system.
        ''' </summary>
        ''' <returns>A collection of remote machine objects.</returns>
        ''' <remarks></remarks>
        Public Function GetAllRemoteMachines() As RemoteMachines
            ' Returns every remote machine from RemoteMachineMapping, with no filter.
            Dim remoteMachines As New RemoteMachines
            Try

                DBHelper.Search(RemoteMachineMapping.GetMappings, remoteMachines)

            Catch ex As Exception
                Throw ex
            Finally
                If Not (DBHelper.inTransaction) AndAlso _
                DBHelper.DatabaseConnection.State = ConnectionState.Open Then _
                DBHelper.DatabaseConnection.Close()
            End Try
            Return remoteMachines


        End Function
        ''' <summary>
        ''' Attempt to save a remote machine.
        ''' </summary>
        ''' <param name="remoteMachine"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function SaveRemoteMachine(ByVal remoteMachine As RemoteMachine) As RemoteMachine
            Try

                ' The object passed in is saved and then returned, so the caller sees any values
                ' that Save sets on it.
                DBHelper.Save(remoteMachine)

            Catch ex As Exception
                Throw ex
            Finally
                If Not (DBHelper.inTransaction) AndAlso _
                DBHelper.DatabaseConnection.State = ConnectionState.Open Then _
                DBHelper.DatabaseConnection.Close()
            End Try

            Return remoteMachine
        End Function
        Public Sub DeleteRemoteMachine(ByVal remoteMachine As RemoteMachine)
            Try
                ' Deletes the given machine without a transaction of its own; it joins one only if
                ' the caller has already begun it.
                DBHelper.Delete(remoteMachine)
            Catch ex As Exception
                Throw ex
            Finally
                If Not (DBHelper.inTransaction) AndAlso _
                DBHelper.DatabaseConnection.State = ConnectionState.Open Then _
                DBHelper.DatabaseConnection.Close()
            End Try
        End Sub
        ''' <summary>
        ''' Returns the first machine whose MachineID starts with sMachineID, or Nothing when none
        ''' does. Because the match is on a prefix, a short id can match several machines, and the
        ''' first one returned is used.
        ''' </summary>
        Public Function GetRemoteMachineByID(sMachineID As String) As RemoteMachine

            Dim filters As New Filters()
            filters.Add(New Filter("MachineID", OperatorType.StartsWith, sMachineID), ComparerType.[And])

            Dim remoteMachines As New RemoteMachines

            Try

                DBHelper.Search(RemoteMachineMapping.GetMappings(), remoteMachines, filters)

                If remoteMachines.Count <= 0 Then
                    Return Nothing
                End If

                Return remoteMachines(0)


            Catch ex As Exception
                Throw ex
            Finally
                If Not (DBHelper.inTransaction) AndAlso _
                DBHelper.DatabaseConnection.State = ConnectionState.Open Then _
                DBHelper.DatabaseConnection.Close()
            End Try


        End Function


        ''' <summary>
        ''' Returns the user's locations through UserLocationMapping, which is the same source
        ''' GetLocations uses when given a userId.
        ''' </summary>
        Public Function GetUserLocations(ByVal userId As String) As UserLocations

            Dim filters As New Filters


            Dim userLocations As New UserLocations
            filters.Add(New Filter("UserId", OperatorType.Equals, userId), ComparerType.[And])

            Try
                DBHelper.Search(UserLocationMapping.GetMappings(), userLocations, filters)
            Catch ex As Exception
                Throw ex
            Finally
                If Not (DBHelper.inTransaction) AndAlso _
                DBHelper.DatabaseConnection.State = ConnectionState.Open Then _
                DBHelper.DatabaseConnection.Close()
            End Try

            Return userLocations

        End Function

        ''' <summary>
        ''' Returns the dictionary entries equal to word. An empty collection means the word is not
        ''' in the PasswordDictionaryWord table.
        ''' </summary>
        Public Function GetPasswordDictionaryWords(ByVal word As String) As PasswordDictionaryWords
            Dim filters As New Filters
            Dim passwordDictionaryWords As New PasswordDictionaryWords
            Try
                filters.Add(New Filter("DictionaryWord", OperatorType.Equals, word), ComparerType.[And])
                DBHelper.Search(PasswordDictionaryWordMapping.GetMappings(), passwordDictionaryWords, filters)
            Catch ex As Exception
                Throw ex
            Finally
                filters = Nothing
                If Not (DBHelper.inTransaction) AndAlso _
                DBHelper.DatabaseConnection.State = ConnectionState.Open Then _
                DBHelper.DatabaseConnection.Close()
            End Try
            Return passwordDictionaryWords
        End Function

        ''' <summary>
        ''' Returns the user's stored previous passwords, the rows SaveUserPassword writes.
        ''' </summary>
        Public Function GetUserPasswordHistory(ByVal userId As String) As PasswordHistoryItems
            Dim filters As New Filters
            Dim userPasswordHistories As New PasswordHistoryItems
            Try
                filters.Add(New Filter("UserID", OperatorType.Equals, userId), ComparerType.[And])
                DBHelper.Search(PasswordHistoryMapping.GetMappings(), userPasswordHistories, filters)
            Catch ex As Exception
                Throw ex
            Finally
                filters = Nothing
                If Not (DBHelper.inTransaction) AndAlso _
                DBHelper.DatabaseConnection.State = ConnectionState.Open Then _
                DBHelper.DatabaseConnection.Close()
            End Try
            Return userPasswordHistories
        End Function

        ''' <summary>
        ''' Returns the first remote machine that the MACAddress StartsWith filter matches for the
        ''' given address array, or Nothing when none does.
        ''' </summary>
        Public Function IsMachineOfflineCapable(macAddress As String()) As RemoteMachine
            Dim filters As New Filters()
            filters.Add(New Filter("MACAddress", OperatorType.StartsWith, macAddress), ComparerType.[And])

            Dim remoteMachines As New RemoteMachines

            Try

                DBHelper.Search(RemoteMachineMapping.GetMappings(), remoteMachines, filters)

                If remoteMachines.Count <= 0 Then
                    Return Nothing
                End If

                Return remoteMachines(0)
            Catch ex As Exception
                Throw ex
            Finally
                remoteMachines = Nothing
                ' Unlike the other methods, this checks that DBHelper exists before closing the
                ' connection.
                If (DBHelper IsNot Nothing) Then
                    If Not (DBHelper.inTransaction) AndAlso _
                    DBHelper.DatabaseConnection.State = ConnectionState.Open Then _
                    DBHelper.DatabaseConnection.Close()
                End If
            End Try


        End Function
        ''' <summary>
        ''' Writes the entry only when it is new or its property values have changed. An unchanged
        ''' entry is returned without touching the database.
        ''' </summary>
        Public Function SaveSystemAccessLog(ByVal accessLogItem As AccessLogItem) As AccessLogItem

            If accessLogItem.IsNew Or accessLogItem.PropertyValuesHaveChanged Then
                Try

                    DBHelper.Save(accessLogItem)

                Catch ex As Exception
                    Throw ex
                Finally
                    If Not (DBHelper.inTransaction) AndAlso _
                    DBHelper.DatabaseConnection.State = ConnectionState.Open Then _
                    DBHelper.DatabaseConnection.Close()
                End Try
            End If
            Return accessLogItem
        End Function

        ''' <summary>
        ''' Takes a WicWorksSystemLog, sends it to the DB to check in the record and
        ''' returns the LogEntryId for the database record.
        ''' </summary>
        ''' <param name="accessLogItem"></param>
        ''' <returns>LogEntryId</returns>
        ''' <remarks>The entry is only saved when it is new or its property values have changed,
        ''' so that login and logout are kept in one record.
        ''' </remarks>
        Public Function LogSystemEntry(ByVal accessLogItem As AccessLogItem) As Integer
            Dim logEntryId As Integer = 0

            ' Returns 0, not the existing id, when an unchanged entry is passed in.
            If (accessLogItem.IsNew() = True) Or (accessLogItem.PropertyValuesHaveChanged = True) Then

                Try

                    DBHelper.Save(accessLogItem)
                    ' The id is read after Save, so a newly inserted entry returns the value that
                    ' Save leaves on the item.
                    logEntryId = accessLogItem.LogEntryId

                Catch ex As Exception
                    Throw ex
                Finally
                    If Not (DBHelper.inTransaction) AndAlso _
                    DBHelper.DatabaseConnection.State = ConnectionState.Open Then _
                    DBHelper.DatabaseConnection.Close()
                End Try
            End If
            Return logEntryId
        End Function

        ''' <summary>
        ''' Loads the entry by id and, if it was found, stamps ApplicationEnd with the current time
        ''' as 24-hour "HHmm" text and saves it. Example: 14:05 is stored as "1405". An unknown id
        ''' does nothing.
        ''' </summary>
        Public Sub LogSystemExit(ByVal logEntryId As Integer)
            Dim accessLogItem As New AccessLogItem
            Try
                accessLogItem.LogEntryId = logEntryId
                DBHelper.Load(accessLogItem)

                If Not accessLogItem.IsNew Then
                    accessLogItem.ApplicationEnd = Date.Now.ToString("HHmm")
                    DBHelper.Save(accessLogItem)
                End If
            Catch ex As Exception
                Throw ex
            Finally
                If Not (DBHelper.inTransaction) AndAlso _
                DBHelper.DatabaseConnection.State = ConnectionState.Open Then _
                DBHelper.DatabaseConnection.Close()
            End Try

        End Sub



        ''' <summary>
        ''' Returns every security-settings row; the Filters passed are empty. GetUserProfile uses
        ''' only the first row.
        ''' </summary>
        Public Function GetSecuritySettings() As WIC.Common.SecuritySettings
            Dim filters As New Filters
            Dim securitySettings As New WIC.Common.SecuritySettings

            Try

                DBHelper.Search(SecuritySettingsMapping.GetMappings(), securitySettings, filters)
                Return securitySettings
            Catch ex As Exception
                Throw ex
            Finally
                ' Clearing the local after the Return value was taken does not change what the
                ' caller receives.
                securitySettings = Nothing
                filters = Nothing
                If Not (DBHelper.inTransaction) AndAlso _
                DBHelper.DatabaseConnection.State = ConnectionState.Open Then _
                DBHelper.DatabaseConnection.Close()
            End Try


        End Function


        Public Function SaveSecuritySetting(ByVal SecuritySetting As WIC.Common.SecuritySetting) As WIC.Common.SecuritySetting
            Try

                ' Saves the given setting and returns the same object.
                DBHelper.Save(SecuritySetting)

            Catch ex As Exception
                Throw ex
            Finally
                If Not (DBHelper.inTransaction) AndAlso _
                DBHelper.DatabaseConnection.State = ConnectionState.Open Then _
                DBHelper.DatabaseConnection.Close()
            End Try

            Return SecuritySetting
        End Function


        ''' <summary>
        ''' Returns the first location that matches both AgencyId and ServiceSiteId, or a new, empty
        ''' Location, never Nothing, when none matches.
        ''' </summary>
        Public Function GetLocation(ByVal agencyId As String, ByVal serviceSiteId As String) As Location

            Dim locations As Locations = New Locations
            Dim filters As Filters = New Filters
            Dim location As Location = New Location

            Try
                filters.Add(New Filter("AgencyId", OperatorType.Equals, agencyId), ComparerType.[And])
                filters.Add(New Filter("ServiceSiteId", OperatorType.Equals, serviceSiteId), ComparerType.[And])

                DBHelper.Search(LocationMapping.GetMappings(), locations, filters)

                If locations.Count > 0 Then
                    location = locations.Item(0)
                End If
                Return location
            Catch ex As Exception
                Throw ex
            Finally
                locations = Nothing
                filters = Nothing


                If Not (DBHelper.inTransaction) AndAlso
                DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End Try
        End Function

        ''' <summary>
        ''' For each MachineID other than 'WebService', selects the food-instrument consignment rows
        ''' that carry that machine's latest CreateDtTm, and returns them as Location placeholders.
        ''' The MachineID is placed in both AgencyName and AgencyId, and the other fields are
        ''' cleared. Any error returns Nothing.
        ''' </summary>
        Public Function GetCheckedOutLaptops() As Locations
            Try
                Dim sSQL As String
                ' The correlated subquery finds the latest CreateDtTm per machine, so a machine
                ' with two rows at that same instant appears twice.
                sSQL = "select MachineID from foodinstrumentconsignment outside where machineid <> 'WebService' and createdttm = (select max(CreateDtTm) From FoodInstrumentConsignment inside where inside.MachineID = outside.MachineID)"
                Dim ds As DataSet = DBHelper.ExecuteDataSet(sSQL)
                Dim locs As New Locations
                For Each dr As DataRow In ds.Tables(0).Rows
                    Dim loc As New Location
                    loc.AgencyName = CStr(dr(0))
                    loc.AgencyId = CStr(dr(0))
                    loc.LocationId = 0
                    loc.CheckoutUser = ""
                    loc.ClinicId = ""
                    loc.ClinicName = ""
                    loc.UserId = ""
                    locs.Add(loc)
                Next
                Return locs
            Catch ex As Exception
                Return Nothing
            Finally
                If Not (DBHelper.inTransaction) AndAlso _
                DBHelper.DatabaseConnection.State = ConnectionState.Open Then _
                DBHelper.DatabaseConnection.Close()
            End Try

        End Function
        ' returns true if the 'DatabaseVersion' table has versions of SQL scripts that
        ' are more recent than the last version in the database.
        ' this method calls ReadDBVersionDataSet to load all of the SQL scripts from the file system.
        Public Function IsNewDatabaseUpdateRequired() As Boolean
            Dim ds As dsDBVersion
            Dim maxVerDB As String
            Dim maxVerFS As String
            ds = ReadDBVersionDataSet()
            maxVerFS = GetMaxVersion(ds.DatabaseVersion)
            maxVerDB = GetMaxVersionFromDatabase(DBHelper)
            ' Versions are compared as strings, not numbers. Example: "10" sorts before "9", so
            ' version names must be chosen so that their text order matches the order they are
            ' applied in.
            Return (maxVerFS > maxVerDB)
        End Function

        ' returns true if the 'DatabaseVersion' table has versions of SQL scripts that
        ' are more recent than the last version in the database.
        ' this method accepts a DBHelper and dsDBVersion as input params.  These are needed
        ' by the AutoUpdateController, and passed into this method.
        Public Function IsNewDatabaseUpdateRequired(ByRef pDBHelper As DBHelper, ByVal ds As dsDBVersion) As Boolean
            Dim maxVerFS As String
            Dim maxVerDB As String
            maxVerFS = GetMaxVersion(ds.DatabaseVersion)
            ' The version is read through pDBHelper, so the check runs against the connection that
            ' the caller passes in.
            maxVerDB = GetMaxVersionFromDatabase(pDBHelper)
            Return (maxVerFS > maxVerDB)
        End Function

        ' this method executes any new SQL scripts found in the version directory.
        ' it calls ProcessDatabaseUpdate after reading a dsDBVersion
        Public Function ExecuteDatabaseUpdate() As Boolean
            Dim ds As dsDBVersion
            ds = ReadDBVersionDataSet()
            ' A Finally wraps the update, so the timeout goes back to 180 even if
            ' ProcessDatabaseUpdate throws.
            DBHelper.ExecutionTimeOut = 6000
            Dim rc As Boolean
            Try
                rc = ProcessDatabaseUpdate(DBHelper, ds)
            Finally
                DBHelper.ExecutionTimeOut = 180
            End Try
            Return rc
        End Function

        ''' <summary>
        ''' Returns True when any STATEBUSINESSRULES row with CATEGORYID UseLocalMIMETOServer has
        ''' VALUE "Y" in any letter case. Any error, including a missing table, returns False.
        ''' </summary>
        Public Function TheStateUsesLocalMIMETOServers() As Boolean

            Dim hasLocalMIMETO As Boolean = False

            Try

                Dim sTable As New System.Data.DataTable("StateBusinessRules", "nsStateBusinessRules")

                Dim strSQL As New System.Text.StringBuilder(74)
                strSQL.Append("SELECT * " & Environment.NewLine)
                strSQL.Append(vbTab & vbTab & "FROM STATEBUSINESSRULES " & Environment.NewLine)
                strSQL.Append(vbTab & "WHERE " & Environment.NewLine)
                strSQL.Append(vbTab & vbTab & "CATEGORYID = @CATEGORYID ")

                ' The category is passed as a parameter. It always uses this manager's DBHelper,
                ' even when called from ProcessDatabaseUpdate with a different pDBHelper.
                Using updHHMimetoSN As SqlClient.SqlCommand = New SqlClient.SqlCommand(strSQL.ToString(), CType(DBHelper.DatabaseConnection, SqlClient.SqlConnection))
                    updHHMimetoSN.Parameters.Add("@CATEGORYID", SqlDbType.VarChar, 50).Value = UseLocalMIMETOServer
                    Using hhMimetoSnAdapt As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter(updHHMimetoSN)
                        ' SqlDataAdapter.Fill opens a closed connection and closes it again
                        ' afterwards, so no Finally close is needed here.
                        hhMimetoSnAdapt.Fill(sTable)
                    End Using
                End Using

                Dim drBR As DataRow
                For Each drBR In sTable.Rows
                    If (drBR("VALUE") IsNot System.DBNull.Value) AndAlso (drBR("VALUE").ToString.ToUpper = "Y") Then
                        hasLocalMIMETO = True
                    End If
                Next

            Catch ex As Exception
                'just ignore for now. If this piece of code fails because we're not at the new version, then return false
            End Try

            Return hasLocalMIMETO

        End Function

        ' this method executes any new SQL scripts found in the version directory.
        Public Function ProcessDatabaseUpdate(ByRef pDBHelper As DBHelper, ByVal ds As dsDBVersion) As Boolean
            Dim maxVerDB As String
            LogSQL(pDBHelper, 0, 0, "SecurityManager.ProcessDatabaseUpdate Begin()")
            maxVerDB = GetMaxVersionFromDatabase(pDBHelper)
            LogSQL(pDBHelper, 0, 0, "MaxVersionInDB:" + maxVerDB)

            For Each dr As dsDBVersion.DatabaseVersionRow In ds.DatabaseVersion.Rows
                ' The comparison is against the version read before the loop, so scripts are
                ' chosen by the starting state and not by the versions this loop adds.
                If dr.Version > maxVerDB Then
                    ExecuteDatabaseUpdate(pDBHelper, dr.Version, dr.Script, True)
                End If
            Next

            LogSQL(pDBHelper, 0, 0, "Run EnableChangeTracking?")
            If TheStateUsesLocalMIMETOServers() = True Then
                LogSQL(pDBHelper, 0, 0, "SecurityManager.TheStateUsesLocalMIMETOServers=Y, Proceeding with GetEnableChangeTrackingScriptSQL.")
                'regardless of whether there were updates, the database needs EnableChangeTracking
                Dim sChangeTrackingSQL As String = GetEnableChangeTrackingScriptSQL()
                ' Any non-empty script text compares greater than "", so only an empty file is
                ' skipped.
                If sChangeTrackingSQL > "" Then
                    LogSQL(pDBHelper, 0, 0, "Calling SecurityManager.ExecuteDatabaseUpdate to Perform EnableChangeTracking.")
                    ExecuteDatabaseUpdate(pDBHelper, "EnableChangeTracking", sChangeTrackingSQL, False)
                End If
            End If

            LogSQL(pDBHelper, 0, 0, "SecurityManager.ProcessDatabaseUpdate End()")
            Return True
        End Function

        ''' <summary>
        ''' Splits the script into single commands with ScriptParser, runs them in order on
        ''' pDBHelper and logs each one. With pUpdateVersion set, it then inserts or touches the
        ''' DatabaseVersion row for Version. No transaction is opened, so commands that ran before a
        ''' failure stay applied.
        ''' </summary>
        Public Function ExecuteDatabaseUpdate(
            ByRef pDBHelper As DBHelper,
            ByVal Version As String,
            ByVal SQL As String,
            ByVal pUpdateVersion As Boolean) As Boolean
            Try
                Dim scriptParser As New ScriptParser(SQL)
                scriptParser.Parse()
                ' The first log line records the number of commands and the script length; its ctr
                ' is 0.
                LogSQL(pDBHelper, 0, scriptParser.SmallerSqlList.Count, _
                   "Begin " & Version & " Text Length: " & SQL.Length.ToString)
                Dim ctr As Integer = 0 ' track the number of commands run
                Dim sSQL As String
                For Each s As String In scriptParser.SmallerSqlList
                    ' s is one command on one line with no GO statements
                    Try
                        ctr = ctr + 1
                        Dim rows As Integer = pDBHelper.ExecuteNonQuery(s)
                        LogSQL(pDBHelper, ctr, rows, s)
                    Catch ex As Exception
                        ' The row count -2 marks the failing command in LogAutoUpdate2, and the
                        ' next entry records the full exception text.
                        LogSQL(pDBHelper, ctr, -2, s) ' -2 here is indicative of crash
                        LogSQL(pDBHelper, ctr, -2, "EXCEPTION: " & ex.ToString)
                        ' The new exception carries the database message and the first 500
                        ' characters of the failing command.
                        Throw New Exception(ex.Message + vbCrLf + Left(s, 500))
                    End Try
                Next

                If pUpdateVersion Then
                    sSQL = "Select Count(*) From DatabaseVersion Where Version = '" & Replace(Version, "'", "''") & "'"
                    Dim ocnt As Object = pDBHelper.ExecuteScalar(sSQL)
                    Dim cnt As Integer = CInt(ocnt)

                    ' A new version gets a row with ModifyDtTm NULL. A version already present
                    ' only has its ModifyDtTm set to now, so re-running a version adds no second
                    ' row.
                    If cnt = 0 Then
                        sSQL = "Insert Into DatabaseVersion (Version, CreateDtTm, ModifyDtTm) values ('" & _
                            (Replace(Version, "'", "''") + "', getdate(), NULL)")
                    Else
                        sSQL = "Update DatabaseVersion Set ModifyDtTm = getdate() Where Version = '" & Replace(Version, "'", "''") & "'"
                    End If

                    Dim rows As Integer = pDBHelper.ExecuteNonQuery(sSQL)
                    LogSQL(pDBHelper, ctr, rows, sSQL)
                End If
                Return True
            Catch ex As Exception
                Throw ex
            End Try

        End Function

        ''' <summary>
        ''' Writes one progress row to LogAutoUpdate2 when that table exists. Every error is caught
        ''' here, so logging never stops an update.
        ''' </summary>
        Private Sub LogSQL( _
            ByRef pDBHelper As DBHelper, _
            ByVal ctr As Integer, _
            ByVal rows As Integer, _
            ByVal sqlText As String)
            Try
                ' only do this once
                Static hasLogAutoUpdateTable As Boolean?
                If Not hasLogAutoUpdateTable.HasValue Then
                    Dim cnt As Integer = CInt(pDBHelper.ExecuteScalar( _
                        "SELECT count(*) " & _
                        " FROM   sys.tables  T  " & _
                        " WHERE  T.name = 'LogAutoUpdate2' "))
                    If cnt = 0 Then
                        hasLogAutoUpdateTable = False
                    Else
                        hasLogAutoUpdateTable = True
                    End If
                End If

                ' the table must exist in the DB before this will log lines
                If hasLogAutoUpdateTable.GetValueOrDefault(False) Then
                    Using sc2 As SqlClient.SqlCommand = New SqlClient.SqlCommand( _
                        "insert LogAutoUpdate2  values (@ctr,@rows, @SQL ,GETDATE())", _
                        CType(pDBHelper.DatabaseConnection, SqlClient.SqlConnection))
                        sc2.Parameters.Add("@ctr", SqlDbType.Int).Value = ctr
                        sc2.Parameters.Add("@rows", SqlDbType.Int).Value = rows
                        ' Only the first 7500 characters of the text are stored.
                        sc2.Parameters.Add("@SQL", SqlDbType.VarChar).Value = Left(sqlText, 7500)
                        sc2.ExecuteNonQuery()
                    End Using
                End If
            Catch ex As Exception
                Dim m As String = ex.ToString
            End Try
        End Sub

        ' returns the dsDBVersion XmlSchema
        Public Function GetDatabaseVersionDataSet() As dsDBVersion
            Dim ds As dsDBVersion
            ds = ReadDBVersionDataSet()
            Return ds
        End Function

        ' returns a dsDBVersion DataSet
        ' contains a DataSet with all of the SQL files found in the
        ' versions directory.  the files are ordered according the manifest.txt files
        ' lines.  Each line is then a new file name in that order.
        Private Function ReadDBVersionDataSet() As dsDBVersion
            ' Bug #16410
            Dim manifestPath As String = GetDBVersionBasePath()
            Dim manifestFilePath As String = Path.Combine(manifestPath, "manifest.txt")

            ' A missing manifest throws, and the exception reaches the callers of
            ' ReadDBVersionDataSet.
            If Not File.Exists(manifestFilePath) Then
                ' the manifest.txt file is not found in this directory
                ' that is a fatal error and is handled by the calling code
                Throw New Exception("The manifest.txt file was not found in the DBVersion directory : " + manifestFilePath)
            End If

            Dim manifestLines() As String = File.ReadAllLines(manifestFilePath)

            Dim ds As New dsDBVersion()
            For Each line As String In manifestLines
                Dim fullPath As String = line
                ' add .asql to each file
                If Not fullPath.ToLower.EndsWith(".asql") Then
                    fullPath = fullPath + ".asql"
                End If

                ' Path.Combine returns the line unchanged when it is already a rooted path, so the
                ' manifest may also list absolute paths.
                fullPath = System.IO.Path.Combine(manifestPath, fullPath)
                Try
                    If System.IO.File.Exists(fullPath) Then
                        Dim verName As String = System.IO.Path.GetFileNameWithoutExtension(fullPath)
                        ds.DatabaseVersion.Rows.Add( _
                            New Object() { _
                                verName, _
                                System.IO.File.ReadAllText(fullPath)
                            }
                        )
                    End If
                Catch ex As Exception
                    Throw ex
                End Try
            Next

            Return ds
        End Function

        ''' <summary>
        ''' Returns SettingsPath\DBVersion\ when that folder exists. Otherwise it looks for
        ''' DBVersion in the parent of SettingsPath. Example: for SettingsPath
        ''' Root\SettingsFiles\Settings, it tries Root\SettingsFiles\Settings\DBVersion\ and then
        ''' Root\SettingsFiles\DBVersion\.
        ''' </summary>
        Private Function GetDBVersionBasePath() As String
            Dim DBVersionBasePath As String = Path.Combine(Utilities.SettingsPath, "DBVersion\")
            If Directory.Exists(DBVersionBasePath) = False Then
                Try
                    ' The three GetDirectoryName calls remove, in turn, the trailing separator,
                    ' then "DBVersion", then the last folder of SettingsPath.
                    Dim supposedPath As String = Path.GetDirectoryName(DBVersionBasePath) ' removes the final \
                    supposedPath = Path.GetDirectoryName(supposedPath) ' removes the Settings 
                    supposedPath = Path.GetDirectoryName(supposedPath) ' removes the SettingsFiles
                    supposedPath = Path.Combine(supposedPath, "DBVersion\")

                    ' The exception thrown when neither folder exists is caught just below and
                    ' wrapped again, so callers always get the same message with an inner
                    ' exception.
                    If Directory.Exists(supposedPath) Then
                        ' workaround: the DBVersion dir is not at the same level as the Settings dir,
                        ' it is instead further up.
                        DBVersionBasePath = supposedPath
                    Else
                        ' Bug #16410
                        Throw New Exception("The DBVersion directory was not found in the SettingsPath directory : " + DBVersionBasePath)
                    End If

                Catch ex As Exception
                    ' Bug #16410
                    Throw New Exception("The DBVersion directory was not found in the SettingsPath directory : " + DBVersionBasePath, ex)
                End Try
            End If

            Return DBVersionBasePath
        End Function

        ''' <summary>
        ''' Reads and returns the contents of the EnableChangeTracking.asql file
        ''' in the DBVersion directory. The file is not run by this method.
        ''' </summary>
        ''' <returns></returns>
        Private Function GetEnableChangeTrackingScriptSQL() As String
            Dim manifestPath As String = GetDBVersionBasePath()
            Dim EnableChangeTrackingFileNamePath As String = _
                Path.Combine(manifestPath, "EnableChangeTracking.asql")

            ' This method has no catch, so the exception reaches ProcessDatabaseUpdate, which does
            ' not catch it either.
            If Not File.Exists(EnableChangeTrackingFileNamePath) Then
                Throw New Exception("The EnableChangeTracking.asql file was not found in the DBVersion directory : " + EnableChangeTrackingFileNamePath)
            End If

            Dim EnableChangeTrackingSqlScript As String = _
                File.ReadAllText(EnableChangeTrackingFileNamePath)

            Return EnableChangeTrackingSqlScript

        End Function


        ''' <summary>
        ''' Returns the version that sorts highest in the table, or "" when the table is empty.
        ''' Setting Sort on DefaultView leaves the table's default view sorted for later users.
        ''' </summary>
        Private Function GetMaxVersion(ByVal dt As dsDBVersion.DatabaseVersionDataTable) As String
            Dim dv As DataView = dt.DefaultView
            dv.Sort = "Version desc"
            If dv.Count > 0 Then
                Return CStr(dv(0)("Version"))
            End If
            Return ""
        End Function

        ''' <summary>
        ''' Returns the script text of the highest-sorting version, using the same sort as
        ''' GetMaxVersion, or "" when the table is empty.
        ''' </summary>
        Private Function GetMaxVersionSQLScript(ByVal dt As dsDBVersion.DatabaseVersionDataTable) As String
            Dim dv As DataView = dt.DefaultView
            dv.Sort = "Version desc"
            If dv.Count > 0 Then
                Return CStr(dv(0)("Script"))
            End If
            Return ""
        End Function


        ' gets the max version from the Database table.
        Private Function GetMaxVersionFromDatabase(ByRef pDBHelper As DBHelper) As String
            Try
                Dim strSQL As String
                ' ISNULL turns the NULL that MAX gives on an empty table into "", so a database
                ' with no rows reads as having no version applied.
                strSQL = "select isnull( max(Version), '') from DatabaseVersion"
                Dim scriptVersion As String = CStr(pDBHelper.ExecuteScalar(strSQL))
                Return scriptVersion
            Catch ex As Exception
                ' A missing DatabaseVersion table also yields "". The update then treats the
                ' database as having no scripts applied. Other failures are rethrown.
                If CInt(pDBHelper.ExecuteScalar("SELECT count(*) FROM sys.tables T WHERE T.name = 'DatabaseVersion'")) > 0 Then Throw
                Return ""
            End Try
        End Function

        ''' <summary>
        ''' Returns the communication requests that match both the process name and the system name
        ''' exactly.
        ''' </summary>
        Public Function GetCommRequests(ProcessTypeName As String, SystemName As String) As CommRequests
            Dim commReqs As New CommRequests
            Dim filters As New Filters()
            Try
                filters.Add(New Filter("PROCESSNAME", OperatorType.Equals, ProcessTypeName), ComparerType.[And])
                filters.Add(New Filter("SYSTEMNAME", OperatorType.Equals, SystemName), ComparerType.[And])
                DBHelper.Search(CommRequestMapping.GetMappings, commReqs, filters)

            Catch ex As Exception
                Throw ex
            Finally
                filters = Nothing
                If Not (DBHelper.inTransaction) AndAlso _
                    DBHelper.DatabaseConnection.State = ConnectionState.Open Then _
                    DBHelper.DatabaseConnection.Close()
            End Try
            Return commReqs
        End Function
        Public Function SaveCommRequest(CommRequest As CommRequest) As CommRequest
            Try
                ' Saves the given request and returns the same object.
                DBHelper.Save(CommRequest)
            Catch ex As Exception
                Throw ex
            Finally
                If Not (DBHelper.inTransaction) AndAlso _
                    DBHelper.DatabaseConnection.State = ConnectionState.Open Then _
                    DBHelper.DatabaseConnection.Close()
            End Try
            Return CommRequest

        End Function


        ''' <summary>
        ''' Returns the locations where pUserID holds a role granting the feature id fixed in the
        ''' SQL at an access level above 1. Each result row holds agencyid, servicesiteid and an
        ''' unnamed third column joining the two with a comma. pUserID is passed as a VarChar(50)
        ''' parameter.
        ''' </summary>
        Public Function GetBatchInfoLocations(ByVal pUserID As String) As DataSet
            Dim dsR As DataSet = Nothing

            Dim sSQL As String

            sSQL = "select agencyid,servicesiteid, AgencyId + ',' + ServiceSiteId from location where locationid in" + vbCrLf _
                     + "(select locationid from userlocationrole where" + vbCrLf _
                     + "userid= @pUserID " + vbCrLf _
                     + "and" + vbCrLf _
                     + "roleid in" + vbCrLf _
                     + "(select roleid from rolepermission rp where rp.permissionid in " + vbCrLf _
                     + " (select permissionid from permission where featureid =104 and accesslevelid >1))" + vbCrLf _
                     + " ) " + vbCrLf

            Try
                Using sqlCommand As SqlClient.SqlCommand = New SqlClient.SqlCommand(sSQL)
                    sqlCommand.CommandType = System.Data.CommandType.Text

                    sqlCommand.Parameters.Add("@pUserID", SqlDbType.VarChar, 50)
                    sqlCommand.Parameters("@pUserID").Value = pUserID

                    ' The command is not enlisted in any open transaction, unlike the
                    ' stored-procedure calls above.
                    dsR = DBUtil.ExecuteDataSet(sqlCommand, CType(DBHelper.DatabaseConnection, SqlClient.SqlConnection))
                End Using

                Return dsR

            Catch ex As Exception


                ' On failure the exception is rethrown to the caller.
                Throw ex
            Finally
                If Not (DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End Try
            Return Nothing
        End Function

#End Region
    End Class
End Namespace
