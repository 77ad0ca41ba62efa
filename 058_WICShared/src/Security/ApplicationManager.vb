' Handles sign-in and per-location authorization for the current user, plus a few password,
' profile and database-update calls to the security web service. Login first tries the web service
' with the user ID and password held in shared fields. Only after an unclassified failure, and
' only while the session is marked online, does it repeat the same checks against local tables.
' Most failures become a LoginResult category rather than an exception. A successful login stores
' the user and their locations in AuthenticationManager, whose fields are Shared, so later
' instances read them back. SetCurrentStaffMember then builds the thread principal for one
' location, with roles taken from a shared cache or fetched from the service and cached.
Imports System.Web.Services
Imports System.Threading
Imports System.Data.SqlClient
Imports WIC.Common
Imports WIC.Security
Imports DRALENIA.BPDS.Security
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS
Imports MemoryMappedCache
Imports WIC.LocalCache
Imports WIC.ServiceAgents

Namespace Security

    Public Class ApplicationManager
        ''' <summary>
        ''' Written by the setter, but the getter never reads it and returns the thread principal
        ''' instead.
        ''' </summary>
        Private Shared mCurrentStaffMember As IStaffMember
        Public Shared Property CurrentStaffMember() As IStaffMember
            Get
                ' A blank principal name counts as nobody signed in and gives Nothing. Any other
                ' principal is cast to IStaffMember, so a principal of another type throws
                ' InvalidCastException here.
                If Thread.CurrentPrincipal.Identity.Name.Trim() = "" Then
                    Return Nothing
                Else
                    Return CType(Thread.CurrentPrincipal, IStaffMember)
                End If

            End Get
            Set(ByVal value As IStaffMember)
                ' Assigning updates both this field and the thread principal, which is what the
                ' getter reads back.
                mCurrentStaffMember = value
                Thread.CurrentPrincipal = value
            End Set
        End Property
        Private Shared mUserId As String
        Private Shared mPassword As String
        Private Shared mResourceManager As New ResourceManager()

        ''' <summary>
        ''' Shared by every instance. It holds each user's roles for each location as XML text,
        ''' under the key built in SetCurrentStaffMember.
        ''' </summary>
        Private Shared mCache As New Cache("SpiritCache")

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Looks the location up in the list that Login stored in AuthenticationManager. It
        ''' rebuilds the principal and its roles only when nobody is set, the current member has no
        ''' location, or the location IDs differ. Repeated calls for the same location therefore
        ''' keep the existing roles. An agency/clinic pair that is not in the list does nothing.
        ''' </summary>
        Public Sub GetUserPermissions(ByVal agencyId As String, ByVal clinicId As String)
            Dim authManager As New AuthenticationManager()
            Try
                Dim requestedLocation As Location = authManager.Locations.GetLocation(agencyId, clinicId)
                If requestedLocation IsNot Nothing Then
                    If CurrentStaffMember IsNot Nothing Then
                        If CurrentStaffMember.Location IsNot Nothing Then
                            If CurrentStaffMember.Location.LocationId <> requestedLocation.LocationId Then
                                SetCurrentStaffMember(requestedLocation)
                            End If
                        Else
                            SetCurrentStaffMember(requestedLocation)
                        End If

                    Else
                        SetCurrentStaffMember(requestedLocation)
                    End If
                End If
            Catch ex As Exception
                Throw ex
            End Try

        End Sub


        ''' <summary>
        ''' Stores the pair in the shared fields, which Login and several later service calls read,
        ''' then runs the parameterless Login.
        ''' </summary>
        Public Shared Function LoginAutomatically(ByVal UserName As String, ByVal Password As String) As LoginResult
            mUserId = UserName
            mPassword = Password
            Return Login()
        End Function

        ''' <summary>
        ''' Takes no arguments and reads mUserId and mPassword, so one of the overloads taking a
        ''' user ID and password must set them first.
        ''' </summary>
        Public Shared Function Login() As LoginResult
            Dim result As New LoginResult()
            ' If the web server or database server are offline keep track of the results.
            ' This information will be used to determine whether we will use the local
            ' database for login or to give the user and error that they can not login
            ' until the system is online.
            Dim userLocations As Locations
            Dim loginUser As User
            Dim credentials As SecurityCredentials
            Try
                ' Built from the shared fields. An exception here skips the web attempt and lands
                ' in the outer catches below.
                credentials = CType(SecurityCredentialsFactory.Create(mUserId, mPassword), SecurityCredentials)

                ' 1.  Attempt to get the information from the web services.
                '     (If this works then the system should be good to go, no errors...)
                ServiceAgents.Instance.ClearSecurityServiceAgent()
                Dim servicesAgent As SecurityServicesAgent = ServiceAgents.Instance.SecurityServicesAgent(credentials)
                Try

                    ' If Login returns, the user ID and password are correct, get the users permissions
                    loginUser = CType(servicesAgent.GetUser(mUserId), User)

                    ' An inactive account is rejected before the password is compared, so it
                    ' reports InactiveUserID even when the password is also wrong.
                    If Not loginUser.HasAllowedToLogin Then
                        result.ResultType = LoginResultType.InactiveUserID
                        result.Message = "The User ID is no longer active.  Please contact your supervisor."
                        Return result
                    End If

                    ' The password is checked here by ValidatePassword against the record the
                    ' service returned, in addition to whatever the service itself enforces.
                    If Not ValidatePassword(mPassword, loginUser) Then
                        result.ResultType = LoginResultType.InvalidPassword
                        result.Message = "The User Name and/or Password are incorrect. Please try again. Please remember the password is case sensitive."
                        Return result
                    End If

                    ' Locations are fetched only after both checks pass, so a rejected user never
                    ' populates AuthenticationManager.
                    userLocations = servicesAgent.GetLocations(loginUser.UserId)

                    ' AuthenticationManager keeps user and locations in Shared fields, so this
                    ' short-lived instance publishes them to every later instance, such as those
                    ' in GetUserPermissions and SetCurrentStaffMember.
                    Dim authManager As New AuthenticationManager()
                    authManager.CurrentUser = loginUser
                    authManager.Locations = userLocations

                    ' Release the web services agent to free its resources...
                    servicesAgent = Nothing


                    result.ResultType = LoginResultType.Success
                    result.Message = "Success"
                    Return result
                Catch webEx As System.Net.WebException
                    ' Various WebExceptions could be thrown along with InvalidLogin.
                    If webEx.Message.Equals("The request failed with HTTP status 401: Access Denied.") Then
                        ' The exact-text test runs first. A 401 carrying this exact message
                        ' becomes WebAccessDenied, not the InvalidPassword of the next branch.
                        result.ResultType = LoginResultType.WebAccessDenied
                        result.Message = "The User ID or Password is invalid."
                        result.Exception = webEx
                        Return result
                    ElseIf webEx.Message.IndexOf("Unauthorized") >= 0 OrElse (TypeOf webEx.Response Is System.Net.HttpWebResponse AndAlso CType(webEx.Response, System.Net.HttpWebResponse).StatusCode = System.Net.HttpStatusCode.Unauthorized) Then
                        ' Any other message containing "Unauthorized", or an HttpWebResponse with
                        ' status 401, is treated as a bad password.
                        result.ResultType = LoginResultType.InvalidPassword
                        result.Message = "The User ID or Password is invalid."
                        result.Exception = webEx
                        Return result
                    Else
                        ' Every remaining WebException returns here, so a web-level failure never
                        ' reaches the local fallback.
                        result.ResultType = LoginResultType.WebSiteProblem
                        result.Message = "Unable to connect to the remote server."
                        result.Exception = webEx
                        Return result
                    End If
                Catch serviceEx As Exception
                    ' All service agents are cleared before classifying. Only the exact
                    ' invalid-login text is handled here; anything else is rethrown to the outer
                    ' catches. For example, a UserInactiveException from GetUser ends at the
                    ' InactiveUserID handler, and an unrecognized exception reaches the general
                    ' handler, which may try local login.
                    ServiceAgents.Instance.Clear()

                    If serviceEx.Message.Equals("The User ID or Password is invalid.") Then
                        result.ResultType = LoginResultType.InvalidUserID
                        result.Message = "The system could not log you on.  Please try again."
                        Return result
                    Else
                        ' Throw any exceptions because they will be caught at a higher level.
                        Throw serviceEx
                    End If
                End Try
            Catch inactiveEx As UserInactiveException
                ' Reached either from credential creation or from the inner handler's rethrow.
                result.ResultType = LoginResultType.InactiveUserID
                result.Message = "The User ID is no longer active.  Please contact your supervisor."
                result.Exception = inactiveEx
                Return result
            Catch authEx As UserAuthenticationException
                result.ResultType = LoginResultType.InvalidPassword
                result.Message = "The User ID or Password is invalid."
                result.Exception = authEx
                Return result
            Catch uriEx As UriFormatException
                ' A malformed service URL is reported as the server being unavailable.
                result.ResultType = LoginResultType.WebSiteUnavailable
                result.Message = "The server is temporarily unavailable(Invalid Web Services Url). " & vbCrLf & "Please try again later."
                result.Exception = uriEx
                Return result
            Catch ex As Exception
                ' When a database server is down, call this code:
                If ex.Message.IndexOf("Unable to connect to the remote server") <> -1 Then
                    ' This is a substring test, so a message that only contains the connection
                    ' text still lands here.
                    result.ResultType = LoginResultType.WebSiteUnavailable
                    result.Message = "The server is temporarily unavailable(Invalid Web Services Url). " & vbCrLf & "Please try again later."
                    result.Exception = ex
                    Return result
                ElseIf ex.Message.IndexOf("The User ID or Password is invalid.") <> -1 Then
                    ' Also a substring test. A message that contains the invalid-login text
                    ' without equalling it was rethrown by the inner handler and ends here as
                    ' InvalidPassword.
                    result.ResultType = LoginResultType.InvalidPassword
                    result.Message = "The User ID or Password is invalid."
                    result.Exception = ex
                    Return result
                Else
                    ' 2.  Attempt to do this locally...
                    Dim session As SessionSettings = SessionSettings.Load()

                    ' If the system is running offline, go ahead and get the user's record without
                    ' going through the web services.  In a live scenario this code will be run on
                    ' the MIMETO server.  In an offline scenario it will be run on the wic software
                    ' that is used in the field.
                    ' If the user has set the machine to IsOnLine = False then we want to
                    ' verify that before giving an error message.
                    If Not session.IsOnLine Then
                        ' With the session already offline the method returns at once. The local
                        ' validation below therefore runs only when the session was marked online.
                        result.ResultType = LoginResultType.WebAccessUnavailable
                        result.Message = "The system is unavailable.  Please try again later."
                        result.Exception = ex
                        Return result
                    Else
                        ' When this rule holds, the session is saved as offline with updates
                        ' disabled before the local attempt. The next login that fails on the web
                        ' then hits the offline branch above and returns WebAccessUnavailable
                        ' without trying local tables.
                        If BusinessRules.TheStateUsesLocalMIMETOServers() Then
                            ' Turn off online mode after you have tried and failed.
                            session.IsOnLine = False
                            session.EnableUpdates = False
                            session.Save()
                        End If
                    End If

                    ' If we got here we should try to validate the user
                    ' here from the local tables...
                    Try
                        ' Repeats the web path's sequence locally: inactive check, password check,
                        ' then locations stored in AuthenticationManager.
                        Try
                            Dim localSecurityManager As New SecurityManager()
                            loginUser = CType(localSecurityManager.GetUser(mUserId), User)

                            If Not loginUser.HasAllowedToLogin Then
                                result.ResultType = LoginResultType.InactiveUserID
                                result.Message = "The User ID is no longer active.  Please contact your supervisor."
                                Return result
                            End If

                            If Not ValidatePassword(mPassword, loginUser) Then
                                result.ResultType = LoginResultType.InvalidPassword
                                result.Message = "The User Name and/or Password are incorrect. Please try again. Please remember the password is case sensitive."
                                Return result
                            End If

                            userLocations = localSecurityManager.GetLocations(loginUser.UserId)
                            Dim localAuthManager As New AuthenticationManager()
                            localAuthManager.CurrentUser = loginUser
                            localAuthManager.Locations = userLocations

                            ' Release the security manager to free its resources...
                            localSecurityManager = Nothing

                            result.ResultType = LoginResultType.Success
                            result.Message = "Success"
                            Return result
                        Catch sqlEx As SqlException
                            ' A failure of the local database is reported as SQLAccessDenied
                            ' rather than rethrown.
                            result.ResultType = LoginResultType.SQLAccessDenied
                            result.Message = "The system could not log you on.  Please try again."
                            result.Exception = sqlEx
                            Return result
                        Catch localEx As Exception
                            ' Uses the same clear-and-classify step as the web path. An unmatched
                            ' exception is rethrown to the catches of the enclosing Try.
                            ServiceAgents.Instance.Clear()

                            If localEx.Message.Equals("The User ID or Password is invalid.") Then
                                result.ResultType = LoginResultType.InvalidUserID
                                result.Message = "The system could not log you on.  Please try again."
                                Return result
                            Else
                                ' Throw any exceptions because they will be caught at a higher level.
                                Throw localEx
                            End If
                        End Try
                    Catch localInactiveEx As UserInactiveException
                        result.ResultType = LoginResultType.InactiveUserID
                        result.Message = "The User ID is no longer active.  Please contact your supervisor."
                        result.Exception = localInactiveEx
                        Return result

                    Catch localAuthEx As UserAuthenticationException
                        result.ResultType = LoginResultType.InvalidPassword
                        result.Message = "The User ID or Password is invalid."
                        result.Exception = localAuthEx
                        Return result

                    Catch localUriEx As UriFormatException
                        result.ResultType = LoginResultType.WebSiteUnavailable
                        result.Message = "The server is temporarily unavailable(Invalid Web Services Url). " & vbCrLf & "Please try again later."
                        result.Exception = localUriEx
                        Return result
                    Catch fallbackEx As Exception
                        ' When a database server is down, call this code:
                        If fallbackEx.Message.IndexOf("Unable to connect to the remote server") <> -1 Then
                            result.ResultType = LoginResultType.WebSiteUnavailable
                            result.Message = "The server is temporarily unavailable(Invalid Web Services Url). " & vbCrLf & "Please try again later."
                            result.Exception = fallbackEx
                            Return result
                        ElseIf fallbackEx.Message.IndexOf("The User ID or Password is invalid.") <> -1 Then
                            result.ResultType = LoginResultType.InvalidPassword
                            result.Message = "The User ID or Password is invalid."
                            result.Exception = fallbackEx
                            Return result
                        Else
                            ' Any local failure not matched above reports the system as
                            ' unavailable, so a login that fails both online and locally ends with
                            ' this message.
                            result.ResultType = LoginResultType.WebAccessUnavailable
                            result.Message = "The system is unavailable.  Please try again later."
                            result.Exception = fallbackEx
                            Return result
                        End If
                    Finally
                        ' Finally blocks run on every Return as well as on exceptions. This one
                        ' runs first, then the outer one.
                        credentials = Nothing
                        userLocations = Nothing
                        loginUser = Nothing
                    End Try
                End If
            Finally
                credentials = Nothing
                userLocations = Nothing
                loginUser = Nothing
            End Try
        End Function

        ''' <summary>
        ''' Behaves the same as LoginAutomatically: it stores the pair in the shared fields, then
        ''' runs Login.
        ''' </summary>
        Public Shared Function Login(ByVal UserId As String, ByVal Password As String) As LoginResult
            mUserId = UserId
            mPassword = Password
            Return Login()
        End Function

        ''' <summary>
        ''' Authenticates with the pair kept by the last Login call. UserId and PasswordDays are
        ''' only passed on to the service, whose answer is returned unchanged.
        ''' </summary>
        Public Function DaysUntilUserMustChangePassword(ByVal UserId As String, ByVal PasswordDays As Integer) As Integer
            Dim noOfDays As Integer
            Dim credentials As SecurityCredentials = CType(SecurityCredentialsFactory.Create(mUserId, mPassword), SecurityCredentials)
            Dim servicesAgent As SecurityServicesAgent = ServiceAgents.Instance.SecurityServicesAgent(credentials)
            noOfDays = servicesAgent.DaysUntilUserMustChangePassword(UserId, PasswordDays)


            Return noOfDays
        End Function

        ''' <summary>
        ''' Returns True whenever the service call does not throw; failures surface as exceptions.
        ''' </summary>
        Public Function SaveUserProfile(ByVal UserProfile As UserProfile) As Boolean
            Dim password As Boolean
            Dim xmlTranslator As New Translator()
            ' Concatenating with String.Empty turns a Nothing name into "" before the comparison,
            ' because & binds tighter than =. When the signed-in name equals the stored user ID,
            ' an agent with explicit credentials is used; otherwise the default agent is used.
            If CurrentStaffMember IsNot Nothing AndAlso CurrentStaffMember.Identity IsNot Nothing AndAlso String.Empty & CurrentStaffMember.Identity.Name = mUserId Then
                Dim credentials As SecurityCredentials = CType(SecurityCredentialsFactory.Create(mUserId, mPassword), SecurityCredentials)
                Dim servicesAgent As SecurityServicesAgent = ServiceAgents.Instance.SecurityServicesAgent(credentials)
                servicesAgent.SaveUserProfile(UserProfile)
            Else
                ServiceAgents.Instance.SecurityServicesAgent().SaveUserProfile(UserProfile)
            End If
            password = True
            Return password
        End Function

        Public Function SaveNewPassword(ByVal UserId As String, ByVal Password As String) As Boolean
            Dim newPassword As Boolean
            Dim profile As New UserProfile()
            Dim xmlTranslator As New Translator()
            Dim authManager As New AuthenticationManager()

            ' Only when system services have no credentials yet. The thread principal is rebuilt
            ' from the user that Login stored, without roles or location, and its credentials are
            ' assigned so that the profile fetch below can authenticate.
            If ServiceAgents.ServiceInstance.SystemServices().Credentials Is Nothing Then
                System.Threading.Thread.CurrentPrincipal = StaffMemberFactory.Create(authManager.CurrentUser)
                ServiceAgents.ServiceInstance.SystemServices().Credentials = CredentialProvider.GetCredentials(CType(Thread.CurrentPrincipal.Identity, IUser))
            End If

            ' The service returns the profile as XML, which is translated into the UserProfile
            ' created above.
            xmlTranslator.fromXML(ServiceAgents.ServiceInstance.SystemServices().GetUserProfile(UserId), CType(profile, BusinessObject))
            ' The stored password must move to OldPassword before the new one is assigned; in the
            ' reverse order both fields would hold the new password.
            profile.OldPassword = profile.Password
            profile.Password = Password
            ' Clearing this flag means the user is not asked again to change the password at next
            ' login.
            profile.PwdChangeNextLogin = False
            ' Chooses between explicit credentials and the default agent by the same rule as
            ' SaveUserProfile.
            If CurrentStaffMember IsNot Nothing AndAlso CurrentStaffMember.Identity IsNot Nothing AndAlso String.Empty & CurrentStaffMember.Identity.Name = mUserId Then
                Dim credentials As SecurityCredentials = CType(SecurityCredentialsFactory.Create(mUserId, mPassword), SecurityCredentials)
                Dim servicesAgent As SecurityServicesAgent = ServiceAgents.Instance.SecurityServicesAgent(credentials)
                servicesAgent.SaveUserPassword(profile)
            Else
                ServiceAgents.Instance.SecurityServicesAgent().SaveUserPassword(profile)
            End If



            ' Always True; a failed save shows up only as an exception.
            newPassword = True
            Return newPassword
        End Function

        ''' <summary>
        ''' Uses the caller's pair rather than the stored one, so it can test a login pair before
        ''' Login has run.
        ''' </summary>
        Public Function IsExternalServerAvailable(ByVal UserId As String, ByVal Password As String) As Boolean
            Dim externalServerAvailable As Boolean
            Dim credentials As SecurityCredentials = CType(SecurityCredentialsFactory.Create(UserId, Password), SecurityCredentials)
            Dim servicesAgent As SecurityServicesAgent = ServiceAgents.Instance.SecurityServicesAgent(credentials)
            externalServerAvailable = servicesAgent.IsExternalSystemAvailable()


            Return externalServerAvailable
        End Function

        ''' <summary>
        ''' Calls the default security agent without explicit credentials and returns its answer as
        ''' is.
        ''' </summary>
        Public Function IsNewDatabaseUpdateRequired() As Boolean
            Dim databaseUpdateRequired As Boolean
            databaseUpdateRequired = ServiceAgents.Instance.SecurityServicesAgent().IsNewDatabaseUpdateRequired()



            Return databaseUpdateRequired
        End Function

        ''' <summary>
        ''' Same pattern as IsNewDatabaseUpdateRequired: default agent, result passed straight
        ''' through.
        ''' </summary>
        Public Function ExecuteDatabaseUpdate() As Boolean
            Dim executeDatabaseUpdateResult As Boolean
            executeDatabaseUpdateResult = ServiceAgents.Instance.SecurityServicesAgent().ExecuteDatabaseUpdate()



            Return executeDatabaseUpdateResult
        End Function

        Public Sub SetCurrentStaffMember(ByVal location As Location)
            Dim authManager As New AuthenticationManager()
            Dim staffRoles As New Roles()
            Dim factory As New StaffMemberFactory()
            Dim xmlTranslator As New Translator()

            ' The thread principal is first replaced with one for this location that has an empty
            ' Roles set. If the role lookup below throws, that empty-role principal stays in
            ' place, because the exception is rethrown.
            Try
                ' Clear out the thread and add the new stuff back in...
                Thread.CurrentPrincipal = StaffMemberFactory.Create(authManager.CurrentUser, staffRoles, location)
                Dim Result As String
                Try
                    ' Cache key is the trimmed, lower-cased user ID, "_" and the location ID,
                    ' e.g. " JSmith " and "12" give "jsmith_12".
                    Result = CStr(mCache.Contents(authManager.CurrentUser.UserId.Trim().ToLower() & "_" & location.LocationId))
                    ' A cache miss means the roles for this user and location have not been stored
                    ' yet.
                    If Result Is Nothing Then
                        staffRoles = ServiceAgents.Instance.SecurityServicesAgent().GetRoles(authManager.CurrentUser.UserId, location.LocationId)
                        Try
                            ' The fetched roles are stored as XML under the same key, so the next
                            ' call for this user and location skips the service. Failures while
                            ' serializing or caching are swallowed, and the fetched roles are
                            ' still used.
                            xmlTranslator.toXML(CType(staffRoles, BusinessObjectCollection), Result)
                            mCache.Assign(authManager.CurrentUser.UserId.Trim().ToLower() & "_" & location.LocationId, Result)
                        Catch cacheError As Exception
                        End Try

                    Else
                        ' On a cache hit, the cached XML is read into a fresh Roles, replacing the
                        ' empty set used for the interim principal.
                        staffRoles = New Roles()
                        xmlTranslator.fromXML(Result, CObj(staffRoles))
                    End If
                Finally
                    xmlTranslator = Nothing
                End Try

                ' Going through the property stores the member and makes it the thread principal,
                ' now with the loaded roles.
                CurrentStaffMember = StaffMemberFactory.Create(authManager.CurrentUser, staffRoles, location)
            Catch ex As System.Exception
                ' A bare Throw rethrows the original exception with its stack intact.
                Throw
            Finally
                factory = Nothing

            End Try

        End Sub

        ''' <summary>
        ''' Encrypts the given password with the parts from Utilities.GetParts and compares the
        ''' result with the stored value, so the stored password is never decrypted. Any nonzero
        ''' CompareTo result means a mismatch and returns False.
        ''' </summary>
        Private Shared Function ValidatePassword(ByVal givenPassword As String, ByVal userRecord As IUser) As Boolean
            Dim key As String = String.Empty
            Dim passwordCheck As String = String.Empty
            Common.Utilities.GetParts(key, passwordCheck)

            Dim cryptoProvider As New CryptographicProvider()
            ' Convert given Password to encrypted format.
            Dim encryptedPassword As String = cryptoProvider.Encrypt(givenPassword, key, passwordCheck)
            ' Compare encryptedPassword to Password from user.
            If encryptedPassword.CompareTo(userRecord.Password) <> 0 Then Return False

            cryptoProvider = Nothing
            Return True
        End Function

        ''' <summary>
        ''' Applies the same transform with the same parts as ValidatePassword, so its output for a
        ''' password equals the value ValidatePassword compares against.
        ''' </summary>
        Public Function Encrypt(ByVal GivenString As String) As String
            Dim key As String = String.Empty
            Dim passwordCheck As String = String.Empty
            Common.Utilities.GetParts(key, passwordCheck)

            Dim cryptoProvider As New CryptographicProvider()
            ' Convert given Password to encrypted format.
            Dim encryptedString As String = cryptoProvider.Encrypt(GivenString, key, passwordCheck)
            Return encryptedString
        End Function

        ' -------------------------------------------------------------------
        ' New filters to get the location as well...
        ' -------------------------------------------------------------------
        Public Function GetClinicLocations(ByVal allLocations As Locations, Optional ByVal userid As String = "") As Locations
            ' Keeps locations whose AgencyId is not the state office agency, whose ClinicId is not
            ' the state office clinic, and whose ClinicId is not empty, all joined with And. Any
            ' location in the state office agency is excluded, whatever its clinic.
            Dim filteredLocations As New Locations()
            Dim locationFilters As New Filters()
            Dim stateOfficeAgencyId As String = BusinessRules.StateOfficeAgencyId()
            Dim stateOfficeClinicId As String = BusinessRules.StateOfficeClinicId()
            locationFilters.Add(New Filter("AgencyId", OperatorType.NotEqual, stateOfficeAgencyId), ComparerType.[And])
            locationFilters.Add(New Filter("ClinicId", OperatorType.NotEqual, stateOfficeClinicId), ComparerType.[And])
            locationFilters.Add(New Filter("ClinicId", OperatorType.NotEqual, String.Empty), ComparerType.[And])
            filteredLocations = CType(allLocations.Search(locationFilters), Locations)

            Return filteredLocations
        End Function

        ''' <summary>
        ''' The second filter is joined with Or, and the third selects an empty ClinicId, the
        ''' opposite of the clinic list's last filter. How mixed And/Or filters group is decided by
        ''' Locations.Search.
        ''' </summary>
        Public Function GetAgencyLocations(ByVal allLocations As Locations) As Locations
            Dim filteredLocations As New Locations()
            Dim locationFilters As New Filters()
            Dim stateOfficeAgencyId As String = BusinessRules.StateOfficeAgencyId()
            Dim stateOfficeClinicId As String = BusinessRules.StateOfficeClinicId()
            locationFilters.Add(New Filter("AgencyId", OperatorType.NotEqual, stateOfficeAgencyId), ComparerType.[And])
            locationFilters.Add(New Filter("ClinicId", OperatorType.NotEqual, stateOfficeClinicId), ComparerType.[Or])
            locationFilters.Add(New Filter("ClinicId", OperatorType.Equal, String.Empty), ComparerType.[And])
            filteredLocations = CType(allLocations.Search(locationFilters), Locations)
            Return filteredLocations
        End Function

        ''' <summary>
        ''' Both IDs must match the state office values exactly. Returns the first match, or Nothing
        ''' when the list has none.
        ''' </summary>
        Public Function GetStateOfficeLocation(ByVal allLocations As Locations) As Location
            Dim stateOfficeAgencyId As String = BusinessRules.StateOfficeAgencyId()
            Dim stateOfficeClinicId As String = BusinessRules.StateOfficeClinicId()
            Dim locationFilters As New Filters()
            locationFilters.Add(New Filter("AgencyId", OperatorType.Equal, stateOfficeAgencyId), ComparerType.[And])
            locationFilters.Add(New Filter("ClinicId", OperatorType.Equal, stateOfficeClinicId), ComparerType.[And])
            Dim filteredLocations As Locations = CType(allLocations.Search(locationFilters), Locations)
            If filteredLocations.Count > 0 Then
                Return filteredLocations(0)
            Else
                Return Nothing
            End If
        End Function

    End Class ' end class

End Namespace ' end namespace
