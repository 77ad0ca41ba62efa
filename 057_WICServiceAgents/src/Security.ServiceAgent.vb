' Provides one set of security operations (settings, users, passwords, roles, locations, machines,
' access logging and database updates) that run either against a remote web service or against a
' local SecurityManager. Each public member checks the inherited IsOnLine flag, which the base
' constructor loads from SessionSettings before either constructor here runs. Online, request
' objects are serialized to XML by a Translator and sent through the service proxy, and the XML
' reply is deserialized into a new business object. Offline, the same arguments go to a new
' SecurityManager, and its result is returned as is. Most online calls share the proxy field, so
' one of the constructors must set it before those members are used online.
Imports WIC.ServiceAgents.SecurityServices
Imports WIC.Security
Imports WIC.Common
Imports DRALENIA.BPDS.DataAccess

''' <summary>
''' Both constructors are Friend, so only code in this assembly can create the agent. The
''' constructor used decides where the proxy field comes from and how it is configured.
''' </summary>
Public Class SecurityServicesAgent
    Inherits ServiceAgentBase

#Region " Member Variables "
    ''' <summary>
    ''' Proxy used by most online calls. With the parameterless constructor it stays Nothing when
    ''' the session is offline. Every offline branch goes to SecurityManager instead, so no offline
    ''' path reads it.
    ''' </summary>
    Private mSecurityServices As WIC.ServiceAgents.SecurityServices.SecurityServices
#End Region

#Region " Constructor "
    ''' <summary>
    ''' Takes the proxy from a ServiceInstance, but only while online. The base ServiceInstance
    ''' property builds a new ServiceInstance on every read, so this field holds the proxy of that
    ''' one instance, and later reads of ServiceInstance in this class get different objects.
    ''' </summary>
    Friend Sub New()
        Try
            If IsOnLine Then
                mSecurityServices = ServiceInstance.SecurityServices
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Builds its own proxy from explicit credentials and does not check IsOnLine, so the field is
    ''' set even if the session was offline when the agent was created.
    ''' </summary>
    Friend Sub New(ByVal credentials As ISecurityCredentials)
        mSecurityServices = New WIC.ServiceAgents.SecurityServices.SecurityServices
        ' The proxy's default endpoint is passed through Utility.MapURL and replaced with the
        ' result.
        mSecurityServices.Url = Utility.MapURL(mSecurityServices.Url)
        ' PreAuthenticate sends the credentials with the first request instead of waiting for an
        ' authentication challenge.
        mSecurityServices.PreAuthenticate = True
        ' A timeout of -1 puts no time limit on calls made through this proxy.
        mSecurityServices.Timeout = -1
        ' CredentialProvider turns the ISecurityCredentials argument into the credentials the
        ' proxy sends with each request.
        mSecurityServices.Credentials = CredentialProvider.GetCredentials(credentials)
    End Sub
#End Region

#Region " Public Methods "
    ''' <summary>
    ''' Online, this reaches the service through ServiceInstance.SecurityServices rather than the
    ''' field, so it does not depend on what the constructor stored. The Translator fills
    ''' objSecuritySettings in place, and the caller gets the SecuritySettings created at the top.
    ''' Offline, the manager's object replaces it.
    ''' </summary>
    Public Function GetSecuritySettings() As SecuritySettings
        Dim objSecuritySettings As New SecuritySettings
        Dim strApplicationErrorMessage As String = String.Empty
        Dim strSystemErrorMessage As String = String.Empty
        Dim strRawXMLResp As String
        If IsOnLine Then
            strRawXMLResp = ServiceInstance.SecurityServices.GetSecuritySettings
            With New Translator
                .ReadXMLResponse(strRawXMLResp, objSecuritySettings, strApplicationErrorMessage, strSystemErrorMessage) 'Application/system error & warning returned via these parms
            End With
        Else
            Dim securityMgr As New SecurityManager
            objSecuritySettings = securityMgr.GetSecuritySettings
            securityMgr = Nothing
        End If
        Return objSecuritySettings
    End Function

    ''' <summary>
    ''' Nothing is returned. A failure shows only as an exception from the translator, the service
    ''' call or the manager, and the Catch blocks pass it on to the caller.
    ''' </summary>
    Public Sub SaveSecuritySetting(ByVal SecuritySetting As SecuritySetting)
        Dim strRequestXml As String = String.Empty
        Dim objTranslator As New Translator
        If IsOnLine Then
            Try
                'Serialize the Security Setting
                objTranslator.toXML(SecuritySetting, strRequestXml)
                'And send it for saving
                mSecurityServices.SaveSecuritySetting(strRequestXml)
                objTranslator = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        Else
            Try
                Dim securityMgr As New SecurityManager
                securityMgr.SaveSecuritySetting(SecuritySetting)
                securityMgr = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Same pattern as GetSecuritySettings, but the online call uses the field proxy. userId is
    ''' passed unchanged to whichever side handles the request.
    ''' </summary>
    Public Function GetLocations(ByVal userId As String) As Locations
        Dim objLocations As New Locations
        Dim strApplicationErrorMessage As String = String.Empty
        Dim strSystemErrorMessage As String = String.Empty
        Dim strResponseXML As String
        If IsOnLine Then
            strResponseXML = mSecurityServices.GetLocations(userId)
            With New Translator
                .ReadXMLResponse(strResponseXML, objLocations, strApplicationErrorMessage, strSystemErrorMessage) 'Application/system error & warning returned via these parms
            End With
        Else
            Dim securityMgr As New SecurityManager
            objLocations = securityMgr.GetLocations(userId)
            securityMgr = Nothing
        End If
        Return objLocations
    End Function

    ''' <summary>
    ''' Looks up the dictionary entries for the given word. The result is a PasswordDictionaryWords
    ''' collection filled from the service reply, or the manager's collection when offline.
    ''' </summary>
    Public Function GetPasswordDictionaryWords(ByVal word As String) As PasswordDictionaryWords
        Dim objPasswordDictionaryWords As New PasswordDictionaryWords
        Dim strApplicationErrorMessage As String = String.Empty
        Dim strSystemErrorMessage As String = String.Empty
        Dim strRawXMLResp As String
        If IsOnLine Then
            strRawXMLResp = mSecurityServices.GetPasswordDictionaryWords(word)
            With New Translator
                .ReadXMLResponse(strRawXMLResp, objPasswordDictionaryWords, strApplicationErrorMessage, strSystemErrorMessage) 'Application/system error & warning returned via these parms
            End With
        Else
            Dim securityMgr As New SecurityManager
            objPasswordDictionaryWords = securityMgr.GetPasswordDictionaryWords(word)
            securityMgr = Nothing
        End If
        Return objPasswordDictionaryWords
    End Function

    ''' <summary>
    ''' Returns the password history for one user as PasswordHistoryItems, following the same
    ''' fill-from-reply or take-from-manager split.
    ''' </summary>
    Public Function GetUserPasswordHistory(ByVal userId As String) As PasswordHistoryItems
        Dim objPasswordHistoryItems As New PasswordHistoryItems
        Dim strApplicationErrorMessage As String = String.Empty
        Dim strSystemErrorMessage As String = String.Empty
        Dim strRawXMLResp As String

        If IsOnLine Then
            strRawXMLResp = mSecurityServices.GetUserPasswordHistory(userId)
            With New Translator
                .ReadXMLResponse(strRawXMLResp, objPasswordHistoryItems, strApplicationErrorMessage, strSystemErrorMessage) 'Application/system error & warning returned via these parms
            End With
        Else
            Dim securityMgr As New SecurityManager
            objPasswordHistoryItems = securityMgr.GetUserPasswordHistory(userId)
            securityMgr = Nothing
        End If

        Return objPasswordHistoryItems
    End Function

    Public Function GetUser(ByVal userName As String) As IUser
        ' IUser is an interface, so the factory supplies a concrete instance for ReadXMLResponse
        ' to fill. The offline branch replaces it with the manager's user.
        Dim objUser As IUser = UserFactory.Create
        Dim strApplicationErrorMessage As String = String.Empty
        Dim strSystemErrorMessage As String = String.Empty
        Dim strRawXMLResp As String
        If IsOnLine Then
            strRawXMLResp = mSecurityServices.GetUser(userName)
            Dim objTranslator As New Translator
            objTranslator.ReadXMLResponse(strRawXMLResp, objUser, strApplicationErrorMessage, strSystemErrorMessage) 'Application/system error & warning returned via these parms
            objTranslator = Nothing
        Else
            Dim securityMgr As New SecurityManager
            objUser = securityMgr.GetUser(userName)
            securityMgr = Nothing
        End If

        Return objUser
    End Function

    Public Function GetUsersWithPermission(ByVal FeatureID As Integer, ByVal AccessLevelID As Integer, ByVal LocationID As Integer) As UserProfiles
        Dim objUserProfiles As New UserProfiles
        Dim strApplicationErrorMessage As String = String.Empty
        Dim strSystemErrorMessage As String = String.Empty
        Dim strResponseXML As String

        Try
            If IsOnLine Then
                strResponseXML = mSecurityServices.GetUsersWithPermission(FeatureID, AccessLevelID, LocationID)
                ' An empty reply skips deserialization, so the caller receives the empty
                ' UserProfiles created at the top. A reply of Nothing fails at .Length with a
                ' NullReferenceException, which the Catch rethrows.
                If strResponseXML.Length > 0 Then
                    With New Translator
                        .ReadXMLResponse(strResponseXML, objUserProfiles, strApplicationErrorMessage, strSystemErrorMessage) 'Application/system error & warning returned via these parms
                    End With
                End If
            Else
                Dim securityMgr As New SecurityManager
                objUserProfiles = securityMgr.GetUsersWithPermission(FeatureID, AccessLevelID, LocationID)
                securityMgr = Nothing
            End If
        Catch ex As Exception
            Throw ex
        End Try

        Return objUserProfiles
    End Function

    ''' <summary>
    ''' Returns the service or manager value unchanged. This agent does no date arithmetic itself,
    ''' and passworddays is passed through as given.
    ''' </summary>
    Public Function DaysUntilUserMustChangePassword(ByVal username As String, ByVal passworddays As Integer) As Integer
        Dim days As Integer

        If IsOnLine Then
            days = mSecurityServices.DaysUntilUserMustChangePassword(username, passworddays)
        Else
            Dim securityMgr As New SecurityManager
            days = securityMgr.DaysUntilUserMustChangePassword(username, passworddays)
            securityMgr = Nothing
        End If

        Return days
    End Function

    Public Sub SaveUserProfile(ByVal userProfile As UserProfile)
        Dim strRequestXml As String = String.Empty
        Dim objTranslator As New Translator
        If IsOnLine Then
            Try
                'Serialize the User Profile
                objTranslator.toXML(userProfile, strRequestXml)
                'And send it for saving
                mSecurityServices.SaveUserProfile(strRequestXml)
                objTranslator = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        Else
            Dim securityMgr As New SecurityManager
            ' The offline save passes True as an extra second argument, which the online request
            ' has no counterpart for.
            securityMgr.SaveUserProfile(userProfile, True)
            securityMgr = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Same serialize-and-send flow as SaveUserProfile, but it calls a separate service operation
    ''' for the password.
    ''' </summary>
    Public Sub SaveUserPassword(ByVal userProfile As UserProfile)
        Dim strRequestXml As String = String.Empty
        Dim objTranslator As New Translator
        If IsOnLine Then

            Try
                'Serialize the User Profile
                objTranslator.toXML(userProfile, strRequestXml)
                'And send it for saving
                mSecurityServices.SaveUserPassword(strRequestXml)
                objTranslator = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        Else
            Dim securityMgr As New SecurityManager
            securityMgr.SaveUserPassword(userProfile)
            securityMgr = Nothing
        End If
    End Sub

    Public Function IsExternalSystemAvailable() As Boolean
        If IsOnLine Then
            Return mSecurityServices.IsExternalSystemAvailable
        Else
            ' Nothing converted to Boolean is False, so offline this always reports the external
            ' system as unavailable.
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Returns the roles the user holds at the given location. They come from the parsed service
    ''' reply online and from the manager offline.
    ''' </summary>
    Public Function GetRoles(ByVal userId As String, ByVal locationId As Integer) As Roles
        Dim objRoles As New Roles
        Dim strApplicationErrorMessage As String = String.Empty
        Dim strSystemErrorMessage As String = String.Empty
        Dim strRawXMLResp As String
        Dim t1 As Long
        Dim t2 As Long
        t1 = Now.Ticks
        If IsOnLine Then
            strRawXMLResp = mSecurityServices.GetRoles(userId, locationId)
            With New Translator
                .ReadXMLResponse(strRawXMLResp, objRoles, strApplicationErrorMessage, strSystemErrorMessage) 'Application/system error & warning returned via these parms
            End With
        Else
            Dim securityMgr As New SecurityManager
            objRoles = securityMgr.GetRoles(userId, locationId)
            securityMgr = Nothing
        End If
        t2 = Now.Ticks
        Return objRoles
    End Function

    ''' <summary>
    ''' Same serialize-and-send flow as SaveSecuritySetting. Offline, the User object itself goes to
    ''' the manager without serialization.
    ''' </summary>
    Public Sub SaveUser(ByVal user As User)
        Dim strRequestXml As String = String.Empty
        Dim objTranslator As New Translator
        If IsOnLine Then
            Try
                'Serialize the User
                objTranslator.toXML(user, strRequestXml)
                'And send it for saving
                mSecurityServices.SaveUser(strRequestXml)
                objTranslator = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        Else
            Try
                Dim securityMgr As New SecurityManager
                securityMgr.SaveUser(user)
                securityMgr = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Fetches the feature permissions of one role through the usual online/offline split. It is
    ''' Private, so only this class can call it.
    ''' </summary>
    Private Function GetRolePermissions(ByVal roleID As Integer) As FeaturePermissionListItems
        Dim objFPLI As New FeaturePermissionListItems
        Dim strApplicationErrorMessage As String = String.Empty
        Dim strSystemErrorMessage As String = String.Empty
        Dim strRawXMLResp As String

        If IsOnLine Then
            strRawXMLResp = mSecurityServices.GetRolePermissions(roleID)
            With New Translator
                .ReadXMLResponse(strRawXMLResp, objFPLI, strApplicationErrorMessage, strSystemErrorMessage) 'Application/system error & warning returned via these parms
            End With
        Else
            Dim securityMgr As New SecurityManager
            objFPLI = securityMgr.GetRolePermissions(roleID)
            securityMgr = Nothing
        End If

        Return objFPLI
    End Function

    ''' <summary>
    ''' Unlike most members here, this passes the raw reply through
    ''' DataSetTranslator.CheckForException before the data-access Translator parses it. It returns
    ''' its value by assigning to the function name.
    ''' </summary>
    Public Function GetCommRequests(ByVal ProcessTypeName As String, ByVal SystemName As String) As CommRequests
        Dim dtsTranslator As WIC.Common.DataSetTranslator = Nothing
        Dim xlator As DRALENIA.BPDS.DataAccess.Translator = Nothing
        Dim strXml As String = Nothing
        Dim objCommRequests As CommRequests = Nothing
        Dim securityMgr As SecurityManager = Nothing
        Try
            If IsOnLine Then

                strXml = mSecurityServices.GetCommRequests(ProcessTypeName, SystemName)
                dtsTranslator = New WIC.Common.DataSetTranslator()
                ' The check runs on the raw string before any CommRequests object is created or
                ' filled.
                dtsTranslator.CheckForException(strXml)
                objCommRequests = New CommRequests()
                xlator = New DRALENIA.BPDS.DataAccess.Translator()
                xlator.fromXML(strXml, objCommRequests)
                GetCommRequests = objCommRequests
            Else
                securityMgr = New SecurityManager()
                GetCommRequests = securityMgr.GetCommRequests(ProcessTypeName, SystemName)
            End If

        Catch ex As System.Exception
            Throw ex
        Finally
            ' The Finally runs on success and on error, and it only clears locals. A value already
            ' assigned to GetCommRequests is still returned.
            strXml = Nothing
            xlator = Nothing
            dtsTranslator = Nothing
            securityMgr = Nothing
        End Try
    End Function

    Public Function GetAgencyClinics(ByVal agencyId As String) As ClinicListItems
        Dim objClinicListItems As New ClinicListItems
        Dim strApplicationErrorMessage As String = String.Empty
        Dim strSystemErrorMessage As String = String.Empty
        Dim strResponseXML As String

        Try
            If IsOnLine Then
                strResponseXML = mSecurityServices.GetAgencyClinics(agencyId)
                ' An empty reply leaves the new ClinicListItems empty instead of raising an error.
                If strResponseXML.Length > 0 Then
                    With New Translator
                        .ReadXMLResponse(strResponseXML, objClinicListItems, strApplicationErrorMessage, strSystemErrorMessage) 'Application/system error & warning returned via these parms
                    End With
                End If
            Else
                Dim securityMgr As New SecurityManager
                objClinicListItems = securityMgr.GetAgencyClinics(agencyId)
                securityMgr = Nothing
            End If
        Catch ex As Exception
            Throw ex
        End Try

        Return objClinicListItems
    End Function

    Public Function GetUserProfile(ByVal userId As String) As UserProfile
        Dim objUserProfile As New UserProfile
        Dim strApplicationErrorMessage As String = String.Empty
        Dim strSystemErrorMessage As String = String.Empty
        Dim strResponseXML As String

        Try
            If IsOnLine Then

                strResponseXML = mSecurityServices.GetUserProfile(userId)

                ' An empty reply returns a new UserProfile with default values rather than
                ' Nothing.
                If strResponseXML.Length > 0 Then
                    With New Translator
                        .ReadXMLResponse(strResponseXML, objUserProfile, strApplicationErrorMessage, strSystemErrorMessage) 'Application/system error & warning returned via these parms
                    End With
                End If
            Else
                Dim securityMgr As New SecurityManager
                objUserProfile = securityMgr.GetUserProfile(userId)
                securityMgr = Nothing
            End If
        Catch ex As Exception
            Throw ex
        End Try

        Return objUserProfile
    End Function

    ''' <summary>
    ''' machineId is an array of strings, passed unchanged to the service or the manager.
    ''' </summary>
    Public Function IsMachineOfflineCapable(ByVal machineId() As String) As RemoteMachine
        Dim objRemoteMachine As New RemoteMachine

        Try
            If IsOnLine Then
                Dim objTranslator As New Translator
                Dim strResp As String = ""
                strResp = mSecurityServices.IsMachineOfflineCapable(machineId)
                ' An empty reply returns Nothing here, while the collection getters return an
                ' empty object, so callers must test for Nothing.
                If strResp.Length = 0 Then
                    Return Nothing
                Else
                    ' fromXML fills the RemoteMachine created at the top. The CType to its own
                    ' type changes nothing.
                    objTranslator.fromXML(strResp, CType(objRemoteMachine, RemoteMachine))
                    Return CType(objRemoteMachine, RemoteMachine)
                End If
            Else
                Dim securityMgr As New SecurityManager
                Return securityMgr.IsMachineOfflineCapable(machineId)
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Function GetRemoteMachineByID(ByVal sMachineID As String) As RemoteMachine
        Dim objRemoteMachine As New RemoteMachine

        Try
            If IsOnLine Then
                Dim objTranslator As New Translator
                Dim strResp As String = ""
                strResp = mSecurityServices.GetRemoteMachineByID(sMachineID)
                ' As in IsMachineOfflineCapable, an empty reply gives Nothing rather than a blank
                ' RemoteMachine.
                If strResp.Length = 0 Then
                    Return Nothing
                Else
                    objTranslator.fromXML(strResp, CType(objRemoteMachine, RemoteMachine))
                    Return CType(objRemoteMachine, RemoteMachine)
                End If
            Else
                Dim securityMgr As New SecurityManager
                ' The offline result falls through to the Return after the If, while the online
                ' branch has already returned.
                objRemoteMachine = securityMgr.GetRemoteMachineByID(sMachineID)
                securityMgr = Nothing
            End If

            Return objRemoteMachine
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Returns the id of the new access log entry. LogSystemExit takes that id later to close the
    ''' same entry.
    ''' </summary>
    Public Function LogSystemEntry(ByVal accessLogItem As AccessLogItem) As Integer
        Dim intLogEntryId As Integer = 0
        Try
            If IsOnLine Then
                Dim bizCollectionTranslator As New Translator
                Dim request As String = ""
                Dim response As String = ""
                bizCollectionTranslator.toXML(accessLogItem, request)
                response = mSecurityServices.LogSystemEntry(request)
                bizCollectionTranslator = New Translator
                Dim sTemp As String = ""
                ' The reply is deserialized into a string and then parsed. A reply holding "42"
                ' yields 42. A reply that is not a whole number makes Integer.Parse throw a
                ' FormatException, and the Catch rethrows it.
                bizCollectionTranslator.fromXML(response, sTemp)
                intLogEntryId = Integer.Parse(sTemp)
                bizCollectionTranslator = Nothing
            Else
                Dim securityMgr As New SecurityManager
                ' Offline, LogEntryId on the caller's own item is set to 0 before the manager
                ' call, so this call changes the object that was passed in.
                accessLogItem.LogEntryId = 0
                intLogEntryId = securityMgr.LogSystemEntry(accessLogItem)
                securityMgr = Nothing
            End If
        Catch ex As Exception
            Throw ex
        End Try
        Return intLogEntryId
    End Function

    ''' <summary>
    ''' Closes the log entry whose id came from LogSystemEntry. Both branches sit inside the Catch
    ''' below, so no error from either side reaches the caller.
    ''' </summary>
    Public Sub LogSystemExit(ByVal logEntryId As Integer)
        Try
            If IsOnLine Then
                Dim objTranslator As New Translator
                Dim strSystemErrorMessage As String = ""
                Dim response As String = ""
                response = mSecurityServices.LogSystemExit(logEntryId)
                ' The reply is only read into a local string.
                objTranslator.fromXML(response, strSystemErrorMessage) 'Application/system error & warning returned via this parm
                objTranslator = Nothing
            Else
                Dim securityMgr As New SecurityManager
                securityMgr.LogSystemExit(logEntryId)
                securityMgr = Nothing
            End If
        Catch ex As Exception
            'Prevent any issue with writing to the log from interferring with the login process.
        End Try
    End Sub

    Public Function GetLocation(ByVal agencyId As String, ByVal serviceSiteId As String) As Location
        Dim objLocation As New Location
        Dim strApplicationErrorMessage As String = String.Empty
        Dim strSystemErrorMessage As String = String.Empty
        Dim strRawXMLResp As String
        If IsOnLine Then
            ' Like GetSecuritySettings, the online call goes through ServiceInstance rather than
            ' the field, so each call works on a new service instance.
            strRawXMLResp = ServiceInstance.SecurityServices.GetLocation(agencyId, serviceSiteId)
            With New Translator
                .ReadXMLResponse(strRawXMLResp, objLocation, strApplicationErrorMessage, strSystemErrorMessage) 'Application/system error & warning returned via these parms
            End With
        Else
            Dim securityMgr As New SecurityManager
            objLocation = securityMgr.GetLocation(agencyId, serviceSiteId)
            securityMgr = Nothing
        End If
        Return objLocation
    End Function

    ''' <summary>
    ''' Returns the checked-out laptops as a Locations collection, using the same split as
    ''' GetLocations but with no argument.
    ''' </summary>
    Public Function GetCheckedOutLaptops() As Locations
        Dim objLocations As New Locations
        Dim strApplicationErrorMessage As String = String.Empty
        Dim strSystemErrorMessage As String = String.Empty
        Dim strResponseXML As String
        If IsOnLine Then
            strResponseXML = mSecurityServices.GetCheckedOutLaptops
            With New Translator
                .ReadXMLResponse(strResponseXML, objLocations, strApplicationErrorMessage, strSystemErrorMessage) 'Application/system error & warning returned via these parms
            End With
        Else
            Dim securityMgr As New SecurityManager
            objLocations = securityMgr.GetCheckedOutLaptops
            securityMgr = Nothing
        End If
        Return objLocations
    End Function

    Public Function IsNewDatabaseUpdateRequired() As Boolean
        If IsOnLine Then
            Return mSecurityServices.IsNewDatabaseUpdateRequired
        Else
            ' Offline returns False, because Nothing becomes False as a Boolean, so no update is
            ' reported as needed.
            Return Nothing
        End If
    End Function

    Public Function ExecuteDatabaseUpdate() As Boolean
        If IsOnLine Then
            ' The timeout is set to -1 (no limit) just before the update. With the parameterless
            ' constructor, the proxy otherwise keeps whatever timeout the ServiceInstance gave it.
            mSecurityServices.Timeout = -1
            Return mSecurityServices.ExecuteDatabaseUpdate
        Else
            ' Offline returns False and runs no update.
            Return Nothing
        End If
    End Function

    Public Function GetDatabaseVersionDataSet() As dsDBVersion
        If IsOnLine Then
            Dim strResponseXML As String = mSecurityServices.GetDatabaseVersionDataSet
            ' The reply is DataSet XML, which ReadXml loads straight into the typed dsDBVersion
            ' through a StringReader, with no Translator step.
            Dim reader As New System.IO.StringReader(strResponseXML)
            Dim ds As New dsDBVersion
            ds.ReadXml(reader)
            Return ds
        Else
            ' Offline returns an empty dsDBVersion that has no rows.
            Dim ds As New dsDBVersion
            Return ds
        End If
    End Function

    ''' <summary>
    ''' Returns the Role based on the RoleId provided.
    ''' </summary>
    Public Function GetRoleProfile(ByVal roleId As Integer) As Role
        ' The xml local is reused and cleared in the Finally, together with the other helpers,
        ' whichever branch returns.
        Dim xml As String = Nothing
        Dim xlator As DRALENIA.BPDS.DataAccess.Translator = Nothing
        Dim dsTranslator As WIC.Common.DataSetTranslator = Nothing
        Dim securityMgr As SecurityManager = Nothing
        Try
            If IsOnLine Then

                xml = mSecurityServices.GetRoleProfile(roleId)
                dsTranslator = New WIC.Common.DataSetTranslator()
                ' The raw reply goes through CheckForException before it is parsed into the Role.
                dsTranslator.CheckForException(xml)
                Dim objRole As Role = New Role()
                ' The permission collection is created before fromXML, so the Role already holds a
                ' FeaturePermissionListItems when the reply is parsed into it.
                objRole.FeaturePermissionListItems = New FeaturePermissionListItems
                xlator = New DRALENIA.BPDS.DataAccess.Translator()
                xlator.fromXML(xml, objRole)
                Return objRole
            Else

                securityMgr = New SecurityManager()
                Return securityMgr.GetRoleProfile(roleId)

            End If
        Catch ex As Exception
            Throw ex
        Finally
            xml = Nothing
            xlator = Nothing
            dsTranslator = Nothing
            securityMgr = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Inserts or updates the Role and available user permissions.
    ''' Returns the Role and Permission data as they exist AFTER THE UPDATE
    ''' </summary>
    Public Function SaveRoleProfile(ByVal Role As Role, ByVal pModifyUserId As String) As Role
        Dim xml As String = Nothing
        Dim xlator As DRALENIA.BPDS.DataAccess.Translator = Nothing
        Dim dsTranslator As WIC.Common.DataSetTranslator = Nothing
        Dim securityMgr As SecurityManager = Nothing
        Try
            If IsOnLine Then
                xlator = New DRALENIA.BPDS.DataAccess.Translator()
                ' The same xml variable first holds the serialized request and is then overwritten
                ' with the service reply.
                xlator.toXML(Role, xml)
                xml = mSecurityServices.SaveRole(xml, pModifyUserId)
                dsTranslator = New WIC.Common.DataSetTranslator()
                dsTranslator.CheckForException(xml)
                ' The reply is parsed back into the caller's Role, so the object passed in is
                ' updated in place and returned. Offline, the caller gets whatever Role the
                ' manager returns.
                xlator.fromXML(xml, Role)
                Return Role
            Else

                securityMgr = New SecurityManager()
                Return securityMgr.SaveRole(Role, pModifyUserId)

            End If
        Catch ex As Exception
            Throw ex
        Finally
            xml = Nothing
            xlator = Nothing
            dsTranslator = Nothing
            securityMgr = Nothing
        End Try
    End Function

#End Region

    ''' <summary>
    ''' Online, the DataSet comes straight from the service call through ServiceInstance, with no
    ''' XML translation step.
    ''' </summary>
    Public Function GetBatchInfoLocations(ByVal UserID As String) As DataSet
        Dim datasetBatchInfo As New DataSet
        Dim objSecurity As SecurityManager
        Try
            If IsOnLine Then
                datasetBatchInfo = ServiceInstance.SecurityServices.GetBatchInfoLocations(UserID)
            Else
                objSecurity = New SecurityManager
                datasetBatchInfo = objSecurity.GetBatchInfoLocations(UserID)
            End If

        Catch ex As Exception
            ' Throw with no operand rethrows the caught exception with its original stack trace.
            Throw
        Finally
            objSecurity = Nothing
        End Try

        Return datasetBatchInfo
    End Function
End Class
