Option Strict On
Option Explicit On

Imports DRALENIA.BPDS.DataAccess
Imports WIC.Security.SecurityManager

''' <summary>
''' Gets and Saves objects 
''' </summary>
Public Class SystemServicesAgent
    Inherits ServiceAgentBase

#Region " Constructs "

    ''' <summary>
    ''' Internal to the namespace - not available to outside consumers
    ''' </summary>
    Friend Sub New()

    End Sub

#End Region

    Public Function GetClinicStaffMembers(ByVal agencyId As String, ByVal serviceSiteId As String) As Utilities.StaffMembers
        Dim clinicStaffMembers As New Utilities.StaffMembers
        Dim clinicStaffMembersXml As String

        If IsOnLine Then
            Try
                Dim translator As Translator = New Translator
                Dim message As String = String.Empty
                Dim status As String = String.Empty

                clinicStaffMembersXml = ServiceInstance.SystemServices().GetClinicStaffMembers(agencyId, serviceSiteId)
                ' The status and message read from the response are not used here.
                translator.ReadXMLResponse(clinicStaffMembersXml, CObj(clinicStaffMembers), status, message)
                translator = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        Else
            Try
                Dim systemManager As WIC.Utilities.SystemManager = New WIC.Utilities.SystemManager
                clinicStaffMembers = systemManager.GetClinicStaffMembers(agencyId, serviceSiteId)
                systemManager = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        End If
        Return clinicStaffMembers
    End Function

    ''' <summary>
    ''' Execute the sproc locally or through the web service depending on status
    ''' </summary>
    ''' <param name="parms">2-D array of {name, value}</param>
    Public Function GetSprocDataSet(ByVal sprocName As String, ByVal parms As String()(), Optional ByVal forceLocal As Boolean = False) As DataSet

        ' forceLocal sends the call to the local database even while online.
        If forceLocal OrElse Not IsOnLine Then
            Dim sysMgr As New WIC.Utilities.SystemManager
            Return sysMgr.GetSprocDataSet(sprocName, parms)
        End If

        ' The service returns the DataSet as XML, which is turned back into a DataSet here.
        Dim xml = ServiceInstance.SystemServices.GetSprocDataSet(sprocName, parms)
        Return DirectCast(Common.ObjectTranslator.fromXML(xml, GetType(DataSet)), DataSet)
    End Function


    ''' <summary>
    ''' Execute the sproc locally or through the web service depending on status and merge the data
    ''' </summary>
    ''' <param name="dsResult">dataset to merge results into</param>
    ''' <param name="parms">2-D array of {name, value}</param>
    Public Sub GetSprocDataSet(ByVal dsResult As DataSet, ByVal sprocName As String, ByVal parms As String()(), Optional ByVal forceLocal As Boolean = False)
        Try

            Dim ds = GetSprocDataSet(sprocName, parms, forceLocal)

            ' Tables are paired by position, not by name. If the target has 2 tables and the
            ' result has 3, the third result table is ignored.
            For idx = 0 To Math.Min(dsResult.Tables.Count, ds.Tables.Count) - 1
                Dim targetTable As DataTable = dsResult.Tables(idx)
                Dim fromTable As DataTable = ds.Tables(idx)

                For Each fromRow As DataRow In fromTable.Rows
                    ' ImportRow keeps each row's values and row state. A duplicate key in a target
                    ' table that has a primary key raises a constraint error and stops the merge
                    ' partway.
                    targetTable.ImportRow(fromRow)
                Next
            Next

        Catch
            Throw
        End Try
    End Sub

    Public Function GetUserProfile(ByVal userId As String) As Security.UserProfile
        Dim myUserProfile As New Security.UserProfile
        Dim userProfileXml As String
        Dim translator As Translator

        If IsOnLine Then
            Try
                translator = New Translator
                userProfileXml = ServiceInstance.SystemServices().GetUserProfile(userId)
                translator.fromXML(userProfileXml, CObj(myUserProfile))
                translator = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        Else
            Try
                Dim systemManager As WIC.Utilities.SystemManager = New WIC.Utilities.SystemManager
                myUserProfile = systemManager.GetUserProfile(userId)
                systemManager = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        End If
        Return myUserProfile
    End Function

    ''' <summary>
    ''' Insert or Update a Outreach Agencies
    ''' </summary>
    ''' <returns>Insert or Update a Outreach Agency</returns>
    Public Function SaveOutreachAgency(outreachAgency As Utilities.OutreachAgency) As Utilities.OutreachAgency
        Dim myOutreachAgency As New Utilities.OutreachAgency
        Dim serializedValueSave As String = String.Empty
        Dim translator As New Translator


        If IsOnLine Then
            Try
                translator.toXML(CType(outreachAgency, DRALENIA.BPDS.BusinessObject), serializedValueSave)
                Dim serializedValueReturn As String = ServiceInstance.SystemServices().SaveOutreachAgency(serializedValueSave)
                translator.fromXML(serializedValueReturn, CObj(myOutreachAgency))
                translator = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        Else
            Try
                Dim systemManager As New WIC.Utilities.SystemManager
                myOutreachAgency = systemManager.SaveOutreachAgency(outreachAgency)
                systemManager = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        End If

        Return myOutreachAgency
    End Function

    ''' <summary>
    ''' Removes Exception Logs older than a given date
    ''' </summary>
    Public Sub ClearExceptionLogs(ByVal dtOlderThan As Date)
        ' The service receives the cutoff date as yyyy-MM-dd text, while the local database
        ' receives the Date value itself.
        Dim sOlderThan As String = Format(dtOlderThan, "yyyy-MM-dd")

        Dim translator As New Translator
        Dim result As String

        If IsOnLine Then
            Try
                result = ServiceInstance.SystemServices().ClearExceptionLogs(sOlderThan)
                ' An empty reply means success. Any other reply is read into an exception log that
                ' is then discarded; an error while reading it propagates.
                If result <> "" Then
                    Dim ex As New Common.ExceptionLog
                    translator.fromXML(result, CObj(ex))
                End If
                translator = Nothing
            Catch
                Throw
            End Try
        Else
            Try
                Dim sys As New Utilities.SystemManager
                sys.ClearExceptionLogs(dtOlderThan)
                sys = Nothing
            Catch
                Throw
            End Try
        End If
    End Sub


    ''' <summary>
    ''' Logs off the other users of the clinic
    ''' </summary>
    Public Sub LogoffOtherUsers(ByVal agencyid As String, ByVal servicesiteid As String, ByVal currentuser As String)
        Dim translator As New Translator
        Dim serializedValue As String

        If IsOnLine Then
            Try
                ' The reply is not examined, so only exceptions from the call itself reach the
                ' caller.
                serializedValue = ServiceInstance.SystemServices().LogoffUsers(agencyid, servicesiteid, currentuser)
            Catch ex As Exception
                Throw
            End Try
        Else
            Try
                Dim localPersist As New Utilities.SystemManager
                localPersist.LogoffOtherUsers(agencyid, servicesiteid, currentuser)
                localPersist = Nothing
            Catch ex As Exception
                Throw
            End Try
        End If
    End Sub


    ''' <summary>
    ''' Get Exceptions By Date and / or Severity
    ''' </summary>
    ''' <returns>Get Exceptions By Date and / or Severity</returns>
    Public Function GetExceptionLogs(ByVal sql As String) As WIC.Common.ExceptionLogs

        Dim myExceptionLogs As New Common.ExceptionLogs
        Dim myExceptionLogsXml As String
        Dim translator As New DRALENIA.BPDS.DataAccess.Translator
        Dim systemManager As WIC.Utilities.SystemManager
        Dim message As String = String.Empty
        Dim status As String = String.Empty

        Try

            If IsOnLine Then
                translator = New DRALENIA.BPDS.DataAccess.Translator()
                myExceptionLogsXml = ServiceInstance.SystemServices().GetExceptionLogs(sql)
                translator.ReadXMLResponse(myExceptionLogsXml, CObj(myExceptionLogs), status, message)
            Else
                systemManager = New WIC.Utilities.SystemManager
                myExceptionLogs = systemManager.GetExceptionLogs(sql)
            End If
        Catch ex As Exception
            Throw ex
        Finally
            translator = Nothing
            systemManager = Nothing
        End Try

        Return myExceptionLogs
    End Function

    ''' <summary>
    ''' Save a eventlog item
    ''' </summary>
    Public Function SaveEventLogItem(eventLogItem As Common.EventLogItem) As Common.EventLogItem
        Dim serializedValueSave As String = String.Empty
        Dim myEventLogItem As New Common.EventLogItem
        Dim myOutreachAgency As New Utilities.OutreachAgency
        Dim serializedValueReturn As String = String.Empty
        Dim translator As New Translator

        ' The item is sent to the service only while online; offline the method returns an empty
        ' item.
        If IsOnLine Then
            Try
                translator.toXML(CType(eventLogItem, DRALENIA.BPDS.BusinessObject), serializedValueSave)
                serializedValueReturn = ServiceInstance.SystemServices().SaveEventLogItem(serializedValueSave)
                translator.fromXML(serializedValueReturn, CObj(myEventLogItem))
                translator = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        End If
        Return myEventLogItem
    End Function

    ''' <summary>
    ''' Delete a outreach agency
    ''' </summary>
    Public Function DeleteOutreachAgency(outreachAgency As Utilities.OutreachAgency) As Utilities.OutreachAgency
        Dim serializedValueSave As String = String.Empty
        Dim serializedValueReturn As String
        Dim myOutreachAgency As New Utilities.OutreachAgency
        Dim translator As New Translator

        If IsOnLine Then
            Try
                translator.toXML(CType(outreachAgency, DRALENIA.BPDS.BusinessObject), serializedValueSave)
                serializedValueReturn = ServiceInstance.SystemServices().DeleteOutreachAgency(serializedValueSave)
                ' An empty reply leaves the returned agency blank. Offline, the returned agency is
                ' always blank rather than the one that was deleted.
                If serializedValueReturn <> String.Empty Then
                    translator.fromXML(serializedValueReturn, CObj(myOutreachAgency))
                End If
                translator = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        Else
            Try
                Dim systemManager As New WIC.Utilities.SystemManager
                systemManager.DeleteOutreachAgency(outreachAgency)
                systemManager = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        End If
        Return myOutreachAgency
    End Function

    ''' <summary>
    ''' Get the local data table definition with zero records
    ''' </summary>
    ''' <returns>DataSet with the table definition</returns>
    Public Function GetLocalRefDataTable(ByRef tablename As String) As DataSet

        Dim dataSet As New DataSet
        Dim dataSetXml As String = String.Empty
        Dim fieldNameArray As String()
        Dim fieldNameList As String = String.Empty
        Dim maxFieldNameLength As String = String.Empty
        Dim translator As New Translator
        Dim validValueListXml As String
        Dim systemManager As WIC.Utilities.SystemManager
        Dim validValueListNewDs As DataSet
        Dim stringReader As System.IO.StringReader

        If IsOnLine Then
            Try
                validValueListXml = ServiceInstance.SystemServices().GetLocalRefDataTable(tablename)
                ' The status and message slots of the response carry the field name list and the
                ' maximum field length for this call.
                translator.ReadXMLResponse(validValueListXml, dataSetXml, fieldNameList, maxFieldNameLength)
                fieldNameArray = fieldNameList.Split("-"c)
                stringReader = New System.IO.StringReader(dataSetXml)
                ' ReadSchema keeps the column definitions, so a table with zero rows still arrives
                ' with its full structure.
                dataSet.ReadXml(stringReader, XmlReadMode.ReadSchema)
                translator = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        Else
            validValueListNewDs = New DataSet
            systemManager = New WIC.Utilities.SystemManager
            dataSet = systemManager.GetLocalRefDataTable(tablename)
            systemManager = Nothing
        End If
        Return dataSet
    End Function

    ''' <summary>
    ''' Get Outreach Agencies
    ''' </summary>
    ''' <param name="agencyId">Agency ID</param>
    ''' <param name="countyCode">County Code</param>
    ''' <param name="zipCode">Zip Code</param>
    ''' <returns>Get Outreach Agencies</returns>
    Public Function GetOutreachAgencies(agencyId As String, Optional countyCode As String = "", Optional zipCode As String = "") As Utilities.OutreachAgencies
        Dim outreachAgenciesXml As String
        Dim systemManager As Utilities.SystemManager
        Dim myOutreachAgencies As New Utilities.OutreachAgencies
        Dim message As String = String.Empty
        Dim status As String = String.Empty
        Dim translator As New Translator

        Try
            If IsOnLine Then
                translator = New Translator()
                ' countyCode and zipCode default to empty strings and are passed on in that form.
                outreachAgenciesXml = ServiceInstance.SystemServices().GetOutreachAgencies(agencyId, countyCode, zipCode)
                translator.ReadXMLResponse(outreachAgenciesXml, CObj(myOutreachAgencies), status, message)
            Else
                systemManager = New Utilities.SystemManager
                myOutreachAgencies = systemManager.GetOutreachAgencies(agencyId, countyCode, zipCode)
            End If
        Catch ex As Exception
            Throw ex
        Finally
            translator = Nothing
            systemManager = Nothing
        End Try

        Return myOutreachAgencies
    End Function

    ''' <summary>
    ''' This method records a checked out activity that was selected by the user.  
    ''' </summary>
    ''' <param name="Type">The type of activity that was selected by the user.</param>
    ''' <param name="Occurances">How many activity records should be inserted</param>
    Public Sub RecordStaffTask(ByVal Type As String, ByVal Occurances As Integer)

        Dim AgencyID, ServiceSiteID, UserName, result As String
        Dim translator As New Translator


        ' The current principal must implement IStaffMember; otherwise the cast fails before
        ' anything is recorded, online or offline.
        AgencyID = CType(Threading.Thread.CurrentPrincipal, Security.IStaffMember).Location.AgencyId
        ServiceSiteID = CType(Threading.Thread.CurrentPrincipal, Security.IStaffMember).Location.ClinicId
        UserName = CType(Threading.Thread.CurrentPrincipal, Security.IStaffMember).Identity.Name
        If IsOnLine Then
            Try
                ' The service reply is not read, so a failure that comes back as reply text is not
                ' raised here.
                result = ServiceInstance.SystemServices().RecordStaffActivity(Type, AgencyID, ServiceSiteID, Occurances, UserName)
                translator = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        Else
            Try
                Dim li As New Utilities.SystemManager
                li.RecordStaffTask(Type, AgencyID, ServiceSiteID, Occurances, UserName)
                li = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        End If
    End Sub

    Public Function IsClinicsUsedByAnotherUser(ByVal Clinics As Utilities.ServiceSites, ByVal currentUserName As String) As Boolean

        Dim _return As Boolean = False
        If IsOnLine Then
            Try
                Dim serializedClinics As String = ""
                Dim translator As New Translator
                Dim serializedReturn As String = ""
                translator.toXML(CType(Clinics, DRALENIA.BPDS.BusinessObjectCollection), serializedClinics)
                serializedReturn = ServiceInstance.SystemServices().IsClinicsUsedByAnotherUser(serializedClinics, currentUserName)
                ' The reply is matched as text. Only a "true" found after the first character
                ' gives True, and any other reply gives False.
                If (serializedReturn.ToString.IndexOf("true") > 0) Then
                    _return = True
                Else
                    _return = False
                End If
                translator = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        Else
            Try
                Dim _sysManager As New Utilities.SystemManager
                ' Offline, the singular local method checks the same collection.
                If _sysManager.IsClinicUsedByAnotherUser(Clinics, currentUserName) Then
                    _return = True
                End If
                _sysManager = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        End If
        Return _return
    End Function

    ''' <summary>
    ''' Gets all sites in the state that are currently checked out.
    ''' </summary>
    ''' <returns>ServiceSites object containing ServiceSite objects for all sites determined to be currently checked out.  The returned collection may be empty if there are no sites checked out.</returns>
    Public Function GetServiceSitesByCheckedOut(ByVal CheckedOut As String) As Utilities.ServiceSites
        Dim serviceSitesList As New Utilities.ServiceSites
        If IsOnLine Then
            Try
                Dim translator = New Translator
                Dim serializedReturn As String = ""
                serializedReturn = ServiceInstance.SystemServices().GetServiceSitesByCheckedOut(CheckedOut)
                translator.fromXML(serializedReturn, CObj(serviceSitesList))
                translator = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        Else
            Try
                Dim systemManager As New Utilities.SystemManager
                serviceSitesList = systemManager.GetServiceSitesByCheckedOut(CheckedOut)
                systemManager = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        End If

        Return serviceSitesList

    End Function

    Public Function GetServiceSitesForUser(ByVal userId As String) As Utilities.ServiceSites
        Dim serviceSitesList As New Utilities.ServiceSites
        If IsOnLine Then
            Try
                Dim translator = New Translator
                Dim serializedReturn As String = ""
                serializedReturn = ServiceInstance.SystemServices().GetServiceSitesForUser(userId)
                translator.fromXML(serializedReturn, CObj(serviceSitesList))
                translator = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        Else
            Try
                Dim systemManager As New Utilities.SystemManager
                serviceSitesList = systemManager.GetServiceSitesForUser(userId)
                systemManager = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        End If

        Return serviceSitesList
    End Function

    ''' <summary>
    ''' Get Service Site
    ''' </summary>
    ''' <param name="agencyId">Required: The Agency Identifier</param>
    ''' <param name="serviceSiteId">Required: The Clinic Identifier</param>
    ''' <returns>ServiceSite object</returns>
    Public Function GetServiceSite(ByVal agencyId As String, ByVal serviceSiteId As String) As Utilities.ServiceSite
        Dim serviceSite As New Utilities.ServiceSite
        If IsOnLine Then
            Try
                Dim translator = New Translator
                Dim serializedReturn As String = ""
                serializedReturn = ServiceInstance.SystemServices().GetServiceSite(agencyId, serviceSiteId)
                translator.fromXML(serializedReturn, CObj(serviceSite))
                translator = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        Else
            Try
                Dim systemManager As New Utilities.SystemManager
                serviceSite = systemManager.GetServiceSite(agencyId, serviceSiteId)
                systemManager = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        End If

        Return serviceSite
    End Function

    ''' <summary>
    ''' This method will return a State collection object containing all of the States.  Each State object itself will
    ''' have a collection of Agencies.  Each Agency object will itself will have a collection of ServiceSites.
    ''' </summary>
    ''' <returns>State object containing a collection of Agencies.  State object itself will contain a collection of Agencies.  Each Agency object will contain a collection of ServiceSites.</returns>
    Public Function GetStateProfileDetail() As Utilities.StateProfileDetail
        Dim _translator As New Translator
        Dim stateDetail As New Utilities.StateProfileDetail
        If IsOnLine Then
            Try
                Dim serializedReturn As String
                serializedReturn = ServiceInstance.SystemServices().GetStateProfile
                _translator.fromXML(serializedReturn, CObj(stateDetail))
                _translator = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        Else
            Try
                Dim localPersist As New Utilities.SystemManager
                stateDetail = localPersist.GetStateProfile
                localPersist = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        End If
        Return stateDetail
    End Function

    ''' <summary>
    ''' Save the Exception Log from the client to the web service
    ''' </summary>
    ''' <param name="ExLog">Exception Log to save</param>
    ''' <returns>Auto-incr value of the exception log</returns>
    Public Function SaveExceptionLog(ByVal ExLog As Common.ExceptionLog) As Integer

        Dim _returnValue As Integer = 0
        Dim translator As Translator
        Dim serializedObject As String
        Dim returnXml As String

        Try
            serializedObject = ""
            translator = New Translator
            If IsOnLine Then
                Try
                    translator.toXML(ExLog, serializedObject)
                    returnXml = CStr(ServiceInstance.SystemServices().SaveExceptionLog(serializedObject))
                    ' A numeric reply is the new log id. Any other reply is read into a throwaway
                    ' object so that a service error can surface as an exception.
                    If Not Integer.TryParse(returnXml, _returnValue) Then
                        translator.fromXML(returnXml, New Object)
                    End If
                Catch
                    Throw
                End Try
            Else
                Try
                    Dim _sysManager As New Utilities.SystemManager

                    _returnValue = _sysManager.SaveExceptionLog(ExLog)
                    _sysManager = Nothing
                Catch
                    Throw

                End Try
            End If
        Catch
            ' Every failure, whether online or offline, ends here and returns 0, so saving an
            ' exception log never throws to the caller.
            _returnValue = 0
        End Try
        Return _returnValue
    End Function

    ''' <summary>
    ''' This gets called to find out is the webservice can communicate with the SQL 
    ''' database that is identified by the MIMETO
    ''' </summary>
    ''' <param name="agencyId">agency id parameter</param>
    ''' <param name="clinicId">clinic id parameter</param>
    ''' <returns>returns true or false</returns>
    Public Function AreClinicsOnline(ByVal agencyId As String, ByVal clinicId As String) As Boolean

        Dim result As Boolean
        Dim returnXml As String
        Dim returnObject As String = String.Empty
        Dim translator As New Translator

        Try
            returnXml = ""
            If IsOnLine Then
                returnXml = ServiceInstance.SystemServices().AreClinicsOnline(agencyId, clinicId)
                translator.fromXML(returnXml, returnObject)
                ' CBool accepts "True", "False" or numeric text. Any other reply raises an
                ' InvalidCastException, which is rethrown to the caller.
                result = CBool(returnObject)
            Else
                Dim sysManager As New WIC.Utilities.SystemManager
                result = sysManager.AreClinicsOnline(agencyId, clinicId)
            End If
        Catch ex As Exception
            Throw ex
        End Try

        Return result
    End Function

    Public Function GetSharedAddresses(addressId As Integer, currentAddressCrossRefID As Integer) As DataSet

        Dim ds As New DataSet
        Dim sysManager As WIC.Utilities.SystemManager = Nothing
        Try


            If Not IsOnLine Then
                sysManager = New WIC.Utilities.SystemManager
                ds = sysManager.GetSharedAddresses(addressId, currentAddressCrossRefID)
            End If
        Catch ex As Exception
            Throw ex
        Finally
            sysManager = Nothing
        End Try
        Return ds
    End Function

    ''' <summary>
    ''' Gets the current update manifest
    ''' </summary>
    Public Function GetUpdateManifest() As String
        Dim updateManifest As String = ""
        Dim translator As New Translator

        Try
            ' Offline callers always get an empty string.
            If IsOnLine Then
                updateManifest = ServiceInstance.SystemServices.GetUpdateManifest()
                Return updateManifest
            Else
                Return updateManifest
            End If
        Catch ex As Exception
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Gets the MaxRequestLength from the WebServer
    ''' </summary>
    Public Function GetMaxRequestLength(Optional ReservedDataLength As Long = 0) As Long
        Dim strResult As String = Nothing
        Dim Result As Long = 0
        Try
            If Me.IsOnLine Then
                ' get Web Property
                strResult = ServiceInstance.SystemServices.GetMaxRequestLength
                Result = CType(Common.ObjectTranslator.fromXMLtoRawValue(strResult), Long)
            Else
                ' get HTTP Config Setting
                Dim section As New System.Web.Configuration.HttpRuntimeSection()
                ' A newly built HttpRuntimeSection has default values, not the application's
                ' configuration. MaxRequestLength is in kilobytes, so 4096 becomes 4,194,304
                ' bytes.
                Result = CType(section.MaxRequestLength, Long) * 1024L
            End If
            ' The reserve is subtracted but the result never goes below zero. For example,
            ' 4,194,304 minus 1,000,000 gives 3,194,304, and any reserve larger than the limit
            ' gives 0.
            If Result >= ReservedDataLength Then
                Result -= ReservedDataLength
            Else
                Result = 0
            End If
            Return Result
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Gets the Communication Templates from the Web Server
    ''' </summary>
    ''' <returns>DataSet containing the Communication Templates</returns>
    Public Function GetCurrentCommunicationTemplates(SystemName As String, Optional ProcessName As String = Nothing, Optional FunctionName As String = Nothing) As DataSet
        Dim strResult As String = Nothing
        Dim Result As DataSet = Nothing
        Try
            ' Templates always come from the web service; IsOnLine is not checked, so offline
            ' callers get whatever error the service call raises.
            strResult = ServiceInstance.SystemServices.GetCurrentCommunicationTemplates(SystemName)
            Common.ObjectTranslator.CheckForException(strResult)
            Result = CType(Common.ObjectTranslator.fromXML(strResult, GetType(DataSet)), DataSet)
            If Result.Tables.Count > 0 Then
                Dim sb As String = String.Empty
                If Not String.IsNullOrEmpty(ProcessName) Then
                    If sb.Length > 0 Then
                        sb &= " AND "
                    End If
                    ' Single quotes are doubled for the RowFilter expression, so the process name
                    ' Intake's becomes [Process Name] = 'Intake''s'.
                    sb &= "[Process Name] = '" & ProcessName.Replace("'", "''") & "'"
                End If
                If Not String.IsNullOrEmpty(FunctionName) Then
                    If sb.Length > 0 Then
                        sb &= " AND "
                    End If
                    sb &= "[Function Name] = '" & FunctionName.Replace("'", "''") & "'"
                End If
                ' Only the first table is filtered. The filtered result holds that one table
                ' alone, and every other table is dropped along with the disposed original.
                If Not String.IsNullOrEmpty(sb) Then
                    Dim dsFiltered As New DataSet(Result.DataSetName)
                    Using dv As New DataView(Result.Tables(0))
                        dv.RowFilter = sb
                        dsFiltered.Tables.Add(New DataTable(Result.Tables(0).TableName))
                        dsFiltered.Tables(0).Merge(dv.ToTable)
                    End Using
                    Result.Dispose()
                    Result = dsFiltered
                End If
            End If
            Return Result
        Catch ex As Exception
            Throw ex
        End Try

    End Function

    Public Function GetCommunicationData(ByVal CommunicationTemplateID As Integer) As Utilities.CommunicationData
        Dim strResult As String = Nothing
        Dim Result As Utilities.CommunicationData = Nothing
        Try
            ' Communication data always comes from the web service, whatever the online status is.
            strResult = ServiceInstance.SystemServices.GetCommunicationData(CommunicationTemplateID)
            Result = CType(Common.ObjectTranslator.fromXML(strResult, GetType(Utilities.CommunicationData)), Utilities.CommunicationData)
        Catch ex As Exception
            Throw ex
        End Try
        Return Result
    End Function

    ''' <summary>
    ''' Gets the Database Version
    ''' </summary>
    Public Function GetDatabaseVersionTable(Optional ByVal version As String = "") As DataSet
        Dim ds As New DataSet
        Dim sysManager As WIC.Utilities.SystemManager = Nothing
        Try

            If IsOnLine Then
                ' An empty version string is passed through as it is, both online and offline.
                ds = ServiceInstance.SystemServices.GetDatabaseVersionTable(version)
            Else
                sysManager = New WIC.Utilities.SystemManager
                ds = sysManager.GetDatabaseVersionTable(version)

            End If
        Catch ex As Exception
            Throw ex
        Finally
            sysManager = Nothing
        End Try
        Return ds
    End Function

    ''' <summary>
    ''' Method for determining if the webservice is online or not
    ''' </summary>
    ''' <returns>True if the webservice is available and 
    ''' False if it is not</returns>
    Public Function PingWebService() As Boolean

        Dim result As Boolean = False

        Try

            ' Using the AreClinicsOnline method of the service to
            ' check if the connection to the database is successful.
            Dim tmpxml As String = ""
            ' The "00" ids are only used to test for a reply; the content of the answer is never
            ' read except to look for "401" or an error prefix.
            tmpxml = ServiceInstance.SystemServices().AreClinicsOnline("00", "00")
            ' An HTTP 401 anywhere in the reply still means the service answered, so it counts as
            ' reachable.
            If tmpxml.IndexOf("401") >= 0 Then
                ' A 401 in the output means that the WS answered
                ' but did not authorize the user
                result = True
            ElseIf Microsoft.VisualBasic.Left(tmpxml, 12) = "<ERROR Type=" Then
                ' Any SQL connection or other exception error on the Service side
                ' be escalated as an SOAP Exception in tmpxml
                Throw New Exception()
            Else
                result = True
            End If

        Catch ex As Net.WebException

            ' A WebException counts as reachable only when its message mentions 401; every other
            ' status returns False.
            If ex.Message.ToString.IndexOf("401") >= 0 Then ' ping if 401 WebException is returned
                result = True ' Means that there is an error 401 (Unauthorised user) and
                'to handle that error trapping at a 
                'particular point of time.
            Else
                result = False 'For 400 (Bad Request) and 500 (Internal Server Error)
            End If
        Catch ex As Exception
            ' The match is on the exact English message text; any other wording, or any other
            ' exception, gives False.
            If ex.Message = "Unable to cast object of type 'System.Security.Principal.GenericIdentity' to type 'WIC.Security.IUser'." Then
                result = True
            Else
                result = False
            End If
        End Try

        Return result
    End Function

    ''' <summary>
    ''' Returns whether the clinic is online or not
    ''' </summary>
    ''' <param name="AgencyID">Agency Identifier of the clinic</param>
    ''' <param name="ServiceSiteID">Clinic Identifier of the clinic</param>
    ''' <returns>True - If the clinic is online or False - If the Clinic is Offline</returns>
    Public Function IsClinicOnline(ByVal AgencyID As String, ByVal ServiceSiteID As String) As Boolean

        ' Offline with no local connection, the result stays True.
        Dim result As Boolean = True

        Try

            If IsOnLine Then
                Dim info As String = Nothing
                info = ServiceInstance.SystemServices().IsClinicOnline(AgencyID, ServiceSiteID)
                result = CType(Common.Utilities.FromXMLToObject(info, GetType(Boolean)), Boolean)
            Else
                Dim sysManager As New Utilities.SystemManager
                Dim conn As New SqlClient.SqlConnection
                conn = Utilities.SystemManager.GetConnectionToLocalDB()
                If Not conn Is Nothing Then
                    ' The final True argument is passed through to ClinicIsOffline unchanged.
                    If sysManager.ClinicIsOffline(AgencyID, ServiceSiteID, True) Then
                        result = False
                    Else
                        result = True
                    End If
                End If
            End If
        Catch ex As Exception
            Throw ex
        End Try


        Return result
    End Function

    ''' <summary>
    ''' Returns the Detailed clinic status information
    ''' </summary>
    Public Function GetClinicStatus(ByVal AgencyID As String, ByVal ServiceSiteID As String) As Common.ClinicStatusWithLocks ' 1:-online, 2:-offline(client), 3:-offline(lost connect), 4:-offline(checked out)
        ' Codes: 1 online, 2 local database present but clinic marked offline, 3 offline from lost
        ' connection, 4 checked out ("Y"), 5 reserved ("O"), 7 web service unreachable with a
        ' local database, 8 web service unreachable with no local database.
        Dim result As Integer = 1
        Try
            ' States that do not use local MIMETO servers always report 1, without checking the local
            ' database or pinging.
            If Not LocalCache.BusinessRules.TheStateUsesLocalMIMETOServers() Then
                result = 1
                Return CType(result, Common.ClinicStatusWithLocks)
            End If
            Dim thisServiceSite As New Utilities.ServiceSite
            Dim mySysManager As Utilities.SystemManager = Nothing
            Dim ConnectionToLocalDB As SqlClient.SqlConnection = Nothing
            Dim ex2 As Exception
            Try
                mySysManager = New Utilities.SystemManager()
                ' Any failure to build the manager or open the local connection is treated as "no
                ' local database" and leads to the second branch.
                ConnectionToLocalDB = Utilities.SystemManager.GetConnectionToLocalDB()
            Catch ex2
                ConnectionToLocalDB = Nothing
            End Try
            Dim clinicIsOnline As Boolean
            If Not ConnectionToLocalDB Is Nothing Then
                ' Only the local database is consulted here: a clinic that is offline and checked
                ' out gives 4, and any other offline clinic gives 2.
                If (mySysManager.ClinicIsOffline(AgencyID, ServiceSiteID, True)) Then
                    ' if ClinicIsOffline=FALSE ex. ClinicRecord=NULL: unknown clinic error
                    thisServiceSite = mySysManager.GetServiceSite(AgencyID, ServiceSiteID)
                    If Not thisServiceSite Is Nothing AndAlso Not thisServiceSite.CheckedoutStatusCode Is Nothing _
                        AndAlso thisServiceSite.CheckedoutStatusCode = "Y" Then
                        ' if checked_out flag is "Y", then return "4"
                        result = 4
                    Else
                        ' local database exists but connectivity to web service is broken, return ConnectivityIsBroken
                        result = 2  '2 - Tech Support is needed
                    End If
                ElseIf Me.PingWebService() = True Then
                    ' Save state information
                    Dim OnLineStatus = IsOnLine         ' record the current status (in order to reset)
                    ' IsClinicOnline is called through Instance, not Me, so the flag is set both
                    ' here and in the saved session settings, and both are put back to the earlier
                    ' value once the call returns.
                    IsOnLine = True                     ' turn the (current) status on to allow access to the IsClinicOnline page, otherwise an error will be raised
                    Dim st As Common.SessionSettings
                    st = New Common.SessionSettings()
                    st = Common.SessionSettings.Load
                    st.IsOnLine = True
                    st.Save()
                    st = Common.SessionSettings.Load
                    ' With the flag forced on, this call always takes the web service path even
                    ' when this agent was offline before.
                    Try
                        clinicIsOnline = Instance.SystemServicesAgent.IsClinicOnline(AgencyID, ServiceSiteID)
                    Finally
                        st.IsOnLine = OnLineStatus
                        st.Save()
                        st = Common.SessionSettings.Load
                        Me.IsOnLine = OnLineStatus          ' set the status back so the first and the last lines of code are the same
                    End Try
                    If clinicIsOnline = True Then
                        ' clinic is online, return 1
                        result = 1
                    Else
                        ' clinic is not online, but if checked_out flag is "O", then return 5
                        thisServiceSite = GetServiceSite(AgencyID, ServiceSiteID)
                        If Not thisServiceSite Is Nothing AndAlso Not thisServiceSite.CheckedoutStatusCode Is Nothing _
                            AndAlso thisServiceSite.CheckedoutStatusCode = "O" Then
                            result = 5
                        Else
                            result = 3 '3 - Clinic is offline due to connection failure
                        End If
                    End If
                Else
                    ' cannot connect to webservice, and webservice is unavailable, return 7
                    result = 7
                End If
            Else
                ' local OLIW DB not found
                If Me.PingWebService() = True Then
                    ' If clinic is not online, then check if clinic is reserved for synchronization and return 5.
                    Dim info As String = Nothing
                    Dim online As Boolean
                    ' Without a local database the service is asked directly, whatever IsOnLine
                    ' says, because the ping has just succeeded.
                    info = ServiceInstance.SystemServices().IsClinicOnline(AgencyID, ServiceSiteID)
                    online = CType(Common.Utilities.FromXMLToObject(info, GetType(Boolean)), Boolean)
                    If online = True Then
                        ' clinic is online, return 1
                        result = 1
                    Else
                        ' clinic is not online, but if checked_out flag is "O", then return 5
                        thisServiceSite = GetServiceSite(AgencyID, ServiceSiteID)
                        If Not thisServiceSite Is Nothing AndAlso Not thisServiceSite.CheckedoutStatusCode Is Nothing _
                            AndAlso thisServiceSite.CheckedoutStatusCode = "O" Then
                            result = 5
                        Else
                            result = 3
                        End If
                    End If
                Else
                    ' cannot connect to webservice, and webservice is unavailable, return 8
                    result = 8
                End If
                ' 1:-online, 3:-offline(lost connect), 5:-offline(checked out)
            End If
        Catch ex As Exception
            Throw ex
        End Try
        Return CType(result, Common.ClinicStatusWithLocks)
    End Function

End Class
