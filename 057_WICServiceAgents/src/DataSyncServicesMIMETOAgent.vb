' Routes data synchronization calls for clinics, skeletons, download settings, checkouts, machine
' registration, metrics, reports and history. Each call goes either to the DataSyncServicesMIMETO
' endpoint reached through ServiceInstance or to a new DataSynchronizationMIMETOManager, taking
' the remote path when IsOnLine or ForceOnline is True. On the remote path, most objects and
' tables are turned into XML here, with FromObjectToXML or DataTable.WriteXml, and replies are
' rebuilt with FromXMLToObject or ReadXml. A few methods instead hand a DataTable straight to the
' proxy. The data methods call LogmTSAgentInfo before dispatch, which writes one agent description
' per instance to the shared trace source.
Imports System.Reflection
Imports WIC.Common
Imports Ralrivel.DataSynchronizationMIMETO

''' <summary>
''' Routes each data synchronization administration call either to the DataSyncServicesMIMETO web
''' service or to a local DataSynchronizationMIMETOManager. Online calls exchange XML strings, offline
''' calls exchange objects. Every method traces an exception and then rethrows it, so callers never
''' receive the default value built before the Try.
''' </summary>
Public Class DataSyncServicesMIMETOAgent
    Inherits ServiceAgentBase
    '-- Class Version  
    '
    '2013May22  1.00.14   Add T1 and T2 properties

    Private Const CLASS_VERSION As String = "1.00.14"

    '-- Members 
    ' 
    Private Shared mTS As New TraceSource(MethodBase.GetCurrentMethod().DeclaringType.FullName, SourceLevels.All)
    ''' <summary>
    ''' Filled on the first call of any online getter, then reused, so later calls read the same
    ''' settings object instead of loading again.
    ''' </summary>
    Private mLogSettings As SessionSettings = Nothing
    ''' <summary>
    ''' Used only by the two offline name getters. Every data method builds its own
    ''' DataSynchronizationMIMETOManager instead of sharing this one.
    ''' </summary>
    Private mLogManager As New DataSynchronizationMIMETOManager
    ''' <summary>
    ''' When True, every routed method takes the web service path even if IsOnLine is False.
    ''' GetOnlineDBInfo and GetOfflineDBInfo ignore it.
    ''' </summary>
    Private mForceOnline As Boolean = False

    ''' <summary>
    ''' Leaves ForceOnline False, so routing follows IsOnLine alone until the property is set.
    ''' </summary>
    Public Sub New()
    End Sub
    ''' <summary>
    ''' Lets a caller choose the remote path from construction; the ForceOnline property can still
    ''' change it later.
    ''' </summary>
    Public Sub New(ByVal bForceOnline As Boolean)
        mForceOnline = bForceOnline
    End Sub
    Public ReadOnly Property ClassVersion() As String
        Get
            Return CLASS_VERSION
        End Get
    End Property
    ''' <summary>
    ''' Read by each routed method at call time, so changing it between calls switches later calls
    ''' without building a new agent.
    ''' </summary>
    Public Property ForceOnline() As Boolean
        Get
            Return mForceOnline
        End Get
        Set(ByVal Value As Boolean)
            mForceOnline = Value
        End Set
    End Property

    ''' <summary>
    ''' Loads session settings only if no earlier call did. The two getters below repeat the same
    ''' check, so whichever runs first does the load.
    ''' </summary>
    Public Function GetOnlineWicServicesURL() As String
        If mLogSettings Is Nothing Then mLogSettings = SessionSettings.Load()
        Return mLogSettings.WicServicesURL
    End Function
    ''' <summary>
    ''' Returns the settings' T1 value. GetOfflineServerName is its counterpart and asks the local
    ''' manager instead.
    ''' </summary>
    Public Function GetOnlineServerName() As String
        If mLogSettings Is Nothing Then mLogSettings = SessionSettings.Load()
        Return mLogSettings.T1
    End Function
    ''' <summary>
    ''' Returns the settings' T2 value, the counterpart of GetOfflineDBName.
    ''' </summary>
    Public Function GetOnlineDBName() As String
        If mLogSettings Is Nothing Then mLogSettings = SessionSettings.Load()
        Return mLogSettings.T2
    End Function
    ''' <summary>
    ''' Reads from the mLogManager built with the agent, not from a per-call manager like the data
    ''' methods use.
    ''' </summary>
    Public Function GetOfflineServerName() As String
        Return mLogManager.ServerName
    End Function
    Public Function GetOfflineDBName() As String
        Return mLogManager.DBName
    End Function
    ''' <summary>
    ''' Writes one information trace per agent instance. A Static local in a non-Shared method is
    ''' kept per instance, so the first data call on each new agent logs and later calls exit at
    ''' once. Because the trace reads GetOnlineWicServicesURL, the first data call also loads
    ''' session settings, even when the call itself then goes offline.
    ''' </summary>
    Private Sub LogmTSAgentInfo()
        Static sOneTImeFlag As Boolean = False
        If sOneTImeFlag Then Exit Sub
        ' Set before tracing, so if loading settings or tracing throws, later calls on this
        ' instance do not try the trace again.
        sOneTImeFlag = True
        ' Fills {0} with the local time from Now, {1} and {2} with the routing flags as they stand
        ' at the first call, {3} with the loaded URL and {4} with CLASS_VERSION. This gives a line
        ' like "<time>,IsOnLine:False,ForceOnline:True,GetOnlineWicServicesURL:<url>,v1.00.14".
        mTS.TraceInformation("{0},IsOnLine:{1},ForceOnline:{2},GetOnlineWicServicesURL:{3},v{4}", Now, IsOnLine, ForceOnline, GetOnlineWicServicesURL(), CLASS_VERSION)
    End Sub


    ''' <summary>
    ''' Returns a DataTable rather than a typed object. Online, the reply string is checked and read
    ''' into the empty table built here; offline, the manager's table replaces that empty one.
    ''' </summary>
    Public Function MIMETO_ClinicsGetGeneralList(ByVal bOnlyIsdownloadable As Boolean) As DataTable

        Dim dt As New DataTable
        Try

            LogmTSAgentInfo()
            ' Or does not short-circuit in Visual Basic, so IsOnLine is read even when ForceOnline
            ' is True. The same test guards every routed method below.
            If IsOnLine Or ForceOnline Then
                Dim sData As String
                sData = ServiceInstance.DataSyncServicesMIMETO.MIMETO_ClinicsGetGeneralList(bOnlyIsdownloadable)
                Dim translator As New DataSetTranslator
                ' Runs on the raw reply before ReadXml. This is the only method here that passes a
                ' reply through CheckForException; the other DataTable and DataSet readers parse
                ' their replies without it.
                translator.CheckForException(sData)
                ' DataTable.ReadXml cannot infer a schema for a table with no columns, so the
                ' reply must carry an inline schema. Otherwise ReadXml throws, and the Catch
                ' traces and rethrows.
                dt.ReadXml(New System.IO.StringReader(sData))
            Else
                ' A new manager is built on every offline call here and in the methods below.
                Dim DataSynchronizationMIMETOManager As New DataSynchronizationMIMETOManager()
                dt = DataSynchronizationMIMETOManager.MIMETO_ClinicsGetGeneralList(bOnlyIsdownloadable)
            End If
        Catch ex As Exception
            ' The method name and message are joined with no separator, so a failure reads as
            ' "Exception In MIMETO_ClinicsGetGeneralList" followed directly by the message text.
            ' Every Catch in the class builds the line the same way.
            mTS.TraceEvent(TraceEventType.Error, 0, "Exception In " & MethodBase.GetCurrentMethod.Name & ex.Message)
            Throw ex
        End Try
        Return dt
    End Function
    ''' <summary>
    ''' Always calls the web service, whatever IsOnLine or ForceOnline say, and deserializes the XML
    ''' reply into DBInfo.
    ''' </summary>
    Public Function GetOnlineDBInfo() As DBInfo

        Dim oRet As New DBInfo
        Try
            LogmTSAgentInfo()

            Dim sData As String
            sData = ServiceInstance.DataSyncServicesMIMETO.GetDBInfo()
            ' oRet is built before the Try so that its GetType can tell FromXMLToObject which type
            ' to rebuild; the result then replaces it. The same pattern is used by each
            ' object-returning method below.
            oRet = CType(WIC.Common.Utilities.FromXMLToObject(sData, oRet.GetType), DBInfo)

        Catch ex As Exception


            mTS.TraceEvent(TraceEventType.Error, 0, "Exception In " & MethodBase.GetCurrentMethod.Name & ex.Message)
            Throw ex
        End Try
        Return oRet
    End Function
    ''' <summary>
    ''' Always uses a local manager, never the service, so it reports the offline database even when
    ''' ForceOnline is True.
    ''' </summary>
    Public Function GetOfflineDBInfo() As DBInfo

        Dim oRet As New DBInfo
        Try
            LogmTSAgentInfo()

            Dim oDataSynchronizationMIMETOManager As New DataSynchronizationMIMETOManager()
            oRet = oDataSynchronizationMIMETOManager.GetDBInfo()


        Catch ex As Exception


            mTS.TraceEvent(TraceEventType.Error, 0, "Exception In " & MethodBase.GetCurrentMethod.Name & ex.Message)
            Throw ex
        End Try
        Return oRet
    End Function
    ''' <summary>
    ''' Online, only the key string is sent and the XML reply is deserialized into a MIMETO_Clinic.
    ''' Offline, the manager's object is returned as it is.
    ''' </summary>
    Public Function MIMETO_ClinicsLoadByID(ByVal pPK As String) As MIMETO_Clinic
        Dim oRet As New MIMETO_Clinic
        Try


            LogmTSAgentInfo()
            If IsOnLine Or ForceOnline Then
                Dim sData As String
                sData = ServiceInstance.DataSyncServicesMIMETO.MIMETO_ClinicsLoadByID(pPK)
                oRet = CType(WIC.Common.Utilities.FromXMLToObject(sData, oRet.GetType), MIMETO_Clinic)
            Else
                Dim oDataSynchronizationMIMETOManager As New DataSynchronizationMIMETOManager()
                oRet = oDataSynchronizationMIMETOManager.MIMETO_ClinicsLoadByID(pPK)
            End If
        Catch ex As Exception


            mTS.TraceEvent(TraceEventType.Error, 0, "Exception In " & MethodBase.GetCurrentMethod.Name & ex.Message)
            Throw ex
        End Try
        Return oRet
    End Function

    ''' <summary>
    ''' bOnlyDownloadable is passed unchanged to whichever side serves the call, and the reply is
    ''' rebuilt as the collection type.
    ''' </summary>
    Public Function MIMETO_ClinicsGetAll(ByVal bOnlyDownloadable As Boolean) As MIMETO_Clinics
        Dim oRet As New MIMETO_Clinics
        Try


            LogmTSAgentInfo()
            If IsOnLine Or ForceOnline Then
                Dim sData As String
                sData = ServiceInstance.DataSyncServicesMIMETO.MIMETO_ClinicsGetAll(bOnlyDownloadable)
                oRet = CType(WIC.Common.Utilities.FromXMLToObject(sData, oRet.GetType), MIMETO_Clinics)
            Else
                Dim oDataSynchronizationMIMETOManager As New DataSynchronizationMIMETOManager()
                oRet = oDataSynchronizationMIMETOManager.MIMETO_ClinicsGetAll(bOnlyDownloadable)
            End If
        Catch ex As Exception


            mTS.TraceEvent(TraceEventType.Error, 0, "Exception In " & MethodBase.GetCurrentMethod.Name & ex.Message)
            Throw ex
        End Try
        Return oRet
    End Function
    Public Function MIMETO_ClinicsGetAllByAgencyIDServiceSiteID(ByVal sAgencyID As String, ByVal sServiceSiteID As String) As MIMETO_Clinics
        Dim oRet As New MIMETO_Clinics
        Try


            LogmTSAgentInfo()
            If IsOnLine Or ForceOnline Then
                Dim sData As String
                sData = ServiceInstance.DataSyncServicesMIMETO.MIMETO_ClinicsGetAllByAgencyIDServiceSiteID(sAgencyID, sServiceSiteID)
                oRet = CType(WIC.Common.Utilities.FromXMLToObject(sData, oRet.GetType), MIMETO_Clinics)
            Else
                Dim oDataSynchronizationMIMETOManager As New DataSynchronizationMIMETOManager()
                oRet = oDataSynchronizationMIMETOManager.MIMETO_ClinicsGetAllByAgencyIDServiceSiteID(sAgencyID, sServiceSiteID)
            End If
        Catch ex As Exception


            mTS.TraceEvent(TraceEventType.Error, 0, "Exception In " & MethodBase.GetCurrentMethod.Name & ex.Message)
            Throw ex
        End Try
        Return oRet
    End Function
    ''' <summary>
    ''' Online, the whole collection is serialized to one XML string and sent in a single service
    ''' call. Offline, the object itself goes to the manager. Neither path returns anything, so a
    ''' caller knows the update failed only from an exception.
    ''' </summary>
    Public Sub MIMETO_ClinicsUpdate(ByVal pMIMETO_Clinics As MIMETO_Clinics)
        Try


            LogmTSAgentInfo()
            If IsOnLine Or ForceOnline Then
                Dim sData As String = ""
                sData = WIC.Common.Utilities.FromObjectToXML(pMIMETO_Clinics)
                ServiceInstance.DataSyncServicesMIMETO.MIMETO_ClinicsUpdate(sData)
            Else
                Dim oDataSynchronizationMIMETOManager As New DataSynchronizationMIMETOManager()
                oDataSynchronizationMIMETOManager.MIMETO_ClinicsUpdate(pMIMETO_Clinics)
            End If
        Catch ex As Exception


            mTS.TraceEvent(TraceEventType.Error, 0, "Exception In " & MethodBase.GetCurrentMethod.Name & ex.Message)
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Same pattern as MIMETO_ClinicsUpdate, for a single clinic.
    ''' </summary>
    Public Sub MIMETO_ClinicsUpdateSingle(ByVal pMIMETO_Clinic As MIMETO_Clinic)
        Try


            LogmTSAgentInfo()
            If IsOnLine Or ForceOnline Then
                Dim sData As String = ""
                sData = WIC.Common.Utilities.FromObjectToXML(pMIMETO_Clinic)
                ServiceInstance.DataSyncServicesMIMETO.MIMETO_ClinicsUpdateSingle(sData)
            Else
                Dim oDataSynchronizationMIMETOManager As New DataSynchronizationMIMETOManager()
                oDataSynchronizationMIMETOManager.MIMETO_ClinicsUpdateSingle(pMIMETO_Clinic)
            End If
        Catch ex As Exception


            mTS.TraceEvent(TraceEventType.Error, 0, "Exception In " & MethodBase.GetCurrentMethod.Name & ex.Message)
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Only the key string crosses the boundary on either path, so nothing is serialized.
    ''' </summary>
    Public Sub MIMETO_ClinicsDelete(ByVal sPK As String)
        Try


            LogmTSAgentInfo()
            If IsOnLine Or ForceOnline Then
                ServiceInstance.DataSyncServicesMIMETO.MIMETO_ClinicsDelete(sPK)
            Else
                Dim oDataSynchronizationMIMETOManager As New DataSynchronizationMIMETOManager()
                oDataSynchronizationMIMETOManager.MIMETO_ClinicsDelete(sPK)
            End If
        Catch ex As Exception


            mTS.TraceEvent(TraceEventType.Error, 0, "Exception In " & MethodBase.GetCurrentMethod.Name & ex.Message)
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' The reply is deserialized through FromXMLToObject into the collection type, the same way the
    ''' clinic loaders do it.
    ''' </summary>
    Public Function MIMETO_SkeletonsForSelectedClinicGetBySelectedClinicID(ByVal pSelectedClinicID As String) As MIMETO_SkeletonsForSelectedClinics
        Dim oRet As New MIMETO_SkeletonsForSelectedClinics
        Try


            LogmTSAgentInfo()
            If IsOnLine Or ForceOnline Then
                Dim sData As String
                sData = ServiceInstance.DataSyncServicesMIMETO.MIMETO_SkeletonsForSelectedClinicGetBySelectedClinicID(pSelectedClinicID)
                oRet = CType(WIC.Common.Utilities.FromXMLToObject(sData, oRet.GetType), MIMETO_SkeletonsForSelectedClinics)
            Else
                Dim oDataSynchronizationMIMETOManager As New DataSynchronizationMIMETOManager()
                oRet = oDataSynchronizationMIMETOManager.MIMETO_SkeletonsForSelectedClinicGetBySelectedClinicID(pSelectedClinicID)
            End If
        Catch ex As Exception

            mTS.TraceEvent(TraceEventType.Error, 0, "Exception In " & MethodBase.GetCurrentMethod.Name & ex.Message)
            Throw ex
        End Try
        Return oRet
    End Function
    ''' <summary>
    ''' Unlike the object updates, the DataTable goes online as DataTable XML rather than through
    ''' FromObjectToXML. DataTable.WriteXml needs pDT to have a TableName, or it throws before any
    ''' service call is made.
    ''' </summary>
    Public Sub MIMETO_SkeletonsForSelectedClinicInsert(ByVal pDT As DataTable)
        Try


            LogmTSAgentInfo()
            If IsOnLine Or ForceOnline Then
                Dim oStrRW As New System.IO.StringWriter
                ' WriteSchema puts the column definitions ahead of the rows, which
                ' DataTable.ReadXml needs when it reads into a table that has no columns yet.
                pDT.WriteXml(oStrRW, System.Data.XmlWriteMode.WriteSchema)
                ServiceInstance.DataSyncServicesMIMETO.MIMETO_SkeletonsForSelectedClinicInsert(oStrRW.ToString())
            Else
                Dim oDataSynchronizationMIMETOManager As New DataSynchronizationMIMETOManager()
                oDataSynchronizationMIMETOManager.MIMETO_SkeletonsForSelectedClinicInsert(pDT)
            End If
        Catch ex As Exception


            mTS.TraceEvent(TraceEventType.Error, 0, "Exception In " & MethodBase.GetCurrentMethod.Name & ex.Message)
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same transport as the insert: pDT is sent with its schema. Which rows it must hold
    ''' is decided by the service or manager, not here.
    ''' </summary>
    Public Sub MIMETO_SkeletonsForSelectedClinicDeleteBySelectedAndSkeletonClinicID(ByVal pDT As DataTable)
        Try


            LogmTSAgentInfo()
            If IsOnLine Or ForceOnline Then
                Dim oStrRW As New System.IO.StringWriter
                pDT.WriteXml(oStrRW, System.Data.XmlWriteMode.WriteSchema)
                ServiceInstance.DataSyncServicesMIMETO.MIMETO_SkeletonsForSelectedClinicDeleteBySelectedAndSkeletonClinicID(oStrRW.ToString())
            Else
                Dim oDataSynchronizationMIMETOManager As New DataSynchronizationMIMETOManager()
                oDataSynchronizationMIMETOManager.MIMETO_SkeletonsForSelectedClinicDeleteBySelectedAndSkeletonClinicID(pDT)
            End If
        Catch ex As Exception


            mTS.TraceEvent(TraceEventType.Error, 0, "Exception In " & MethodBase.GetCurrentMethod.Name & ex.Message)
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Only the identifier string is forwarded, on both paths.
    ''' </summary>
    Public Sub MIMETO_SkeletonsForSelectedClinicDeleteByClinicID(ByVal sClinicIDBeingDeleted As String)
        Try


            LogmTSAgentInfo()
            If IsOnLine Or ForceOnline Then
                ServiceInstance.DataSyncServicesMIMETO.MIMETO_SkeletonsForSelectedClinicDeleteByClinicID(sClinicIDBeingDeleted)
            Else
                Dim oDataSynchronizationMIMETOManager As New DataSynchronizationMIMETOManager()
                oDataSynchronizationMIMETOManager.MIMETO_SkeletonsForSelectedClinicDeleteByClinicID(sClinicIDBeingDeleted)
            End If
        Catch ex As Exception


            mTS.TraceEvent(TraceEventType.Error, 0, "Exception In " & MethodBase.GetCurrentMethod.Name & ex.Message)
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' The public name differs from the service and manager method it calls,
    ''' MIMETO_SkeletonsForSelectedClinicDeleteByAgencyID.
    ''' </summary>
    Public Sub DeleteALLACM_SkeletonsForSelectedClinic_ByAgencyID(ByVal sAgencyIDBeingDeleted As String)
        Try


            LogmTSAgentInfo()
            If IsOnLine Or ForceOnline Then
                ServiceInstance.DataSyncServicesMIMETO.MIMETO_SkeletonsForSelectedClinicDeleteByAgencyID(sAgencyIDBeingDeleted)
            Else
                Dim oDataSynchronizationMIMETOManager As New DataSynchronizationMIMETOManager()
                oDataSynchronizationMIMETOManager.MIMETO_SkeletonsForSelectedClinicDeleteByAgencyID(sAgencyIDBeingDeleted)
            End If
        Catch ex As Exception


            mTS.TraceEvent(TraceEventType.Error, 0, "Exception In " & MethodBase.GetCurrentMethod.Name & ex.Message)
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' The return type name ends in a doubled s, as it stands. The XML reply is deserialized into
    ''' it like the other collections.
    ''' </summary>
    Public Function MIMETO_DownloadSettingsGetAll() As MIMETO_DownloadSettingss
        Dim oRet As New MIMETO_DownloadSettingss
        Try


            LogmTSAgentInfo()
            If IsOnLine Or ForceOnline Then
                Dim sData As String
                sData = ServiceInstance.DataSyncServicesMIMETO.MIMETO_DownloadSettingsGetAll()
                oRet = CType(WIC.Common.Utilities.FromXMLToObject(sData, oRet.GetType), MIMETO_DownloadSettingss)
            Else
                Dim oDataSynchronizationMIMETOManager As New DataSynchronizationMIMETOManager()
                oRet = oDataSynchronizationMIMETOManager.MIMETO_DownloadSettingsGetAll()
            End If
        Catch ex As Exception


            mTS.TraceEvent(TraceEventType.Error, 0, "Exception In " & MethodBase.GetCurrentMethod.Name & ex.Message)
            Throw ex
        End Try
        Return oRet
    End Function
    ''' <summary>
    ''' nID is forwarded as an Integer on both paths. Only the online reply needs deserializing.
    ''' </summary>
    Public Function MIMETO_DownloadSettingsLoadByID(ByVal nID As Integer) As MIMETO_DownloadSettings
        Dim oRet As New MIMETO_DownloadSettings
        Try


            LogmTSAgentInfo()
            If IsOnLine Or ForceOnline Then
                Dim sData As String
                sData = ServiceInstance.DataSyncServicesMIMETO.MIMETO_DownloadSettingsLoadByID(nID)
                oRet = CType(WIC.Common.Utilities.FromXMLToObject(sData, oRet.GetType), MIMETO_DownloadSettings)
            Else
                Dim oDataSynchronizationMIMETOManager As New DataSynchronizationMIMETOManager()
                oRet = oDataSynchronizationMIMETOManager.MIMETO_DownloadSettingsLoadByID(nID)
            End If
        Catch ex As Exception


            mTS.TraceEvent(TraceEventType.Error, 0, "Exception In " & MethodBase.GetCurrentMethod.Name & ex.Message)
            Throw ex
        End Try
        Return oRet
    End Function
    ''' <summary>
    ''' Returns the Integer produced by the service or the manager. nRet starts at 0, but any
    ''' failure is rethrown, so 0 comes back only when a side itself returns 0.
    ''' </summary>
    Public Function MIMETO_DownloadSettingsSave(ByVal MIMETO_DownloadSettings As MIMETO_DownloadSettings) As Integer
        Dim nRet As Integer
        Try


            LogmTSAgentInfo()
            If IsOnLine Or ForceOnline Then
                Dim sData As String
                sData = WIC.Common.Utilities.FromObjectToXML(MIMETO_DownloadSettings)
                nRet = ServiceInstance.DataSyncServicesMIMETO.MIMETO_DownloadSettingsSave(sData)
            Else
                Dim oDataSynchronizationMIMETOManager As New DataSynchronizationMIMETOManager()
                nRet = oDataSynchronizationMIMETOManager.MIMETO_DownloadSettingsSave(MIMETO_DownloadSettings)
            End If
        Catch ex As Exception


            mTS.TraceEvent(TraceEventType.Error, 0, "Exception In " & MethodBase.GetCurrentMethod.Name & ex.Message)
            Throw ex
        End Try
        Return nRet
    End Function
    ''' <summary>
    ''' The change list travels as a plain string on both paths, so nothing is serialized here.
    ''' </summary>
    Public Function ProcessMIMETOPreloadTableDataUpdates(ByVal sChangeList As String) As Integer
        Dim oRet As Integer = 0
        Try

            LogmTSAgentInfo()
            ' Traces the whole change list on every call, after the one-time agent trace, so a
            ' long list gives a long trace line.
            mTS.TraceInformation(MethodBase.GetCurrentMethod.Name & " w/sChangeList:{0}", sChangeList)
            If IsOnLine Or ForceOnline Then
                oRet = ServiceInstance.DataSyncServicesMIMETO.ProcessMIMETOPreloadTableDataUpdates(sChangeList)
            Else
                Dim oDataSynchronizationMIMETOManager As New DataSynchronizationMIMETOManager()
                oRet = oDataSynchronizationMIMETOManager.ProcessMIMETOPreloadTableDataUpdates(sChangeList)
            End If
        Catch ex As Exception


            mTS.TraceEvent(TraceEventType.Error, 0, "Exception In " & MethodBase.GetCurrentMethod.Name & ex.Message)
            Throw ex
        End Try
        Return oRet

    End Function
    ''' <summary>
    ''' Returns the Boolean from whichever side answers. The False set before the Try is never
    ''' returned on failure, because the Catch rethrows.
    ''' </summary>
    Public Function MIMETO_DownloadSettingsCheckDescriptionAreadyInDatabase(ByVal sDesc As String, ByVal nExcludeID As Integer) As Boolean
        Dim bRet As Boolean = False
        Try
            LogmTSAgentInfo()
            If IsOnLine Or ForceOnline Then
                bRet = ServiceInstance.DataSyncServicesMIMETO.MIMETO_DownloadSettingsCheckDescriptionAreadyInDatabase(sDesc, nExcludeID)

            Else
                Dim oDataSynchronizationMIMETOManager As New DataSynchronizationMIMETOManager()
                bRet = oDataSynchronizationMIMETOManager.MIMETO_DownloadSettingsCheckDescriptionAreadyInDatabase(sDesc, nExcludeID)
            End If
        Catch ex As Exception


            mTS.TraceEvent(TraceEventType.Error, 0, "Exception In " & MethodBase.GetCurrentMethod.Name & ex.Message)
            Throw ex
        End Try
        Return bRet
    End Function
    ''' <summary>
    ''' Same dispatch as the description check: nID is forwarded and the Boolean answer is returned
    ''' unchanged.
    ''' </summary>
    Public Function MIMETO_DownloadSettingsCheckIDCanBeDeleted(ByVal nID As Integer) As Boolean
        Dim bRet As Boolean = False
        Try
            LogmTSAgentInfo()
            If IsOnLine Or ForceOnline Then
                bRet = ServiceInstance.DataSyncServicesMIMETO.MIMETO_DownloadSettingsCheckIDCanBeDeleted(nID)

            Else
                Dim oDataSynchronizationMIMETOManager As New DataSynchronizationMIMETOManager()
                bRet = oDataSynchronizationMIMETOManager.MIMETO_DownloadSettingsCheckIDCanBeDeleted(nID)
            End If
        Catch ex As Exception


            mTS.TraceEvent(TraceEventType.Error, 0, "Exception In " & MethodBase.GetCurrentMethod.Name & ex.Message)
            Throw ex
        End Try
        Return bRet
    End Function
    ''' <summary>
    ''' Online, the delete sends the whole serialized object, not just an ID, so the object must go
    ''' through FromObjectToXML without error.
    ''' </summary>
    Public Sub MIMETO_DownloadSettingsDelete(ByVal MIMETO_DownloadSettings As MIMETO_DownloadSettings)
        Try


            LogmTSAgentInfo()
            If IsOnLine Or ForceOnline Then
                Dim sData As String
                sData = WIC.Common.Utilities.FromObjectToXML(MIMETO_DownloadSettings)
                ServiceInstance.DataSyncServicesMIMETO.MIMETO_DownloadSettingsDelete(sData)
            Else
                Dim oDataSynchronizationMIMETOManager As New DataSynchronizationMIMETOManager()
                oDataSynchronizationMIMETOManager.MIMETO_DownloadSettingsDelete(MIMETO_DownloadSettings)
            End If
        Catch ex As Exception


            mTS.TraceEvent(TraceEventType.Error, 0, "Exception In " & MethodBase.GetCurrentMethod.Name & ex.Message)
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Same DataTable pattern as MIMETO_ClinicsGetGeneralList, but without CheckForException, so
    ''' the reply goes straight to ReadXml.
    ''' </summary>
    Public Function MIMETO_ClinicsAndDownloadSettingsGetAllUserView() As DataTable

        Dim dt As New DataTable
        Try
            LogmTSAgentInfo()
            If IsOnLine Or ForceOnline Then
                Dim sData As String
                sData = ServiceInstance.DataSyncServicesMIMETO.MIMETO_ClinicsAndDownloadSettingsGetAllUserView()

                ' Needs an inline schema in the reply, for the same reason as in
                ' MIMETO_ClinicsGetGeneralList.
                dt.ReadXml(New System.IO.StringReader(sData))
            Else
                Dim DataSynchronizationMIMETOManager As New DataSynchronizationMIMETOManager()
                dt = DataSynchronizationMIMETOManager.MIMETO_ClinicsAndDownloadSettingsGetAllUserView()
            End If
        Catch ex As Exception
            mTS.TraceEvent(TraceEventType.Error, 0, "Exception In " & MethodBase.GetCurrentMethod.Name & ex.Message)
            Throw ex
        End Try
        Return dt
    End Function

    ''' <summary>
    ''' Another DataTable reader. The reply is parsed without CheckForException, like
    ''' MIMETO_ClinicsAndDownloadSettingsGetAllUserView.
    ''' </summary>
    Public Function MIMETO_ClinicDownloadSettingsGetAll() As DataTable

        Dim dt As New DataTable
        Try
            LogmTSAgentInfo()
            If IsOnLine Or ForceOnline Then
                Dim sData As String
                sData = ServiceInstance.DataSyncServicesMIMETO.MIMETO_ClinicDownloadSettingsGetAll()

                dt.ReadXml(New System.IO.StringReader(sData))
            Else
                Dim DataSynchronizationMIMETOManager As New DataSynchronizationMIMETOManager()
                dt = DataSynchronizationMIMETOManager.MIMETO_ClinicDownloadSettingsGetAll()
            End If
        Catch ex As Exception
            mTS.TraceEvent(TraceEventType.Error, 0, "Exception In " & MethodBase.GetCurrentMethod.Name & ex.Message)
            Throw ex
        End Try
        Return dt
    End Function

    ''' <summary>
    ''' The detail object is serialized to XML online and passed as it is offline. nReturn is set
    ''' only by the offline branch.
    ''' </summary>
    Public Function MIMETO_ClinicDownloadSettingsUpdate(ByVal oDtl As Ralrivel.DataSynchronizationMIMETO.MIMETO_ClinicDownloadSettings) As Integer
        Dim nReturn As Integer = 0
        Try

            LogmTSAgentInfo()
            If IsOnLine Or ForceOnline Then

                Dim strXmlDtl As String = WIC.Common.Utilities.FromObjectToXML(oDtl)
                ServiceInstance.DataSyncServicesMIMETO.MIMETO_ClinicDownloadSettingsUpdate(strXmlDtl)

            Else
                Dim oDataSynchronizationMIMETOManager As New DataSynchronizationMIMETOManager()
                nReturn = oDataSynchronizationMIMETOManager.MIMETO_ClinicDownloadSettingsUpdate(oDtl)
            End If
        Catch ex As Exception

            mTS.TraceEvent(TraceEventType.Error, 0, "Exception In " & MethodBase.GetCurrentMethod.Name & ex.Message)
            Throw ex
        End Try
        Return nReturn
    End Function

    ''' <summary>
    ''' sMACAddress and nTopRecs are forwarded unchanged. How many records nTopRecs allows is
    ''' decided by the service or manager.
    ''' </summary>
    Public Function CheckoutGetLastByMACAddress(ByVal sMACAddress As String, ByVal nTopRecs As Integer) As Checkouts
        Dim oRet As New Checkouts
        Try


            LogmTSAgentInfo()
            If IsOnLine Or ForceOnline Then
                Dim sData As String
                sData = ServiceInstance.DataSyncServicesMIMETO.CheckoutGetLastByMACAddress(sMACAddress, nTopRecs)
                oRet = CType(WIC.Common.Utilities.FromXMLToObject(sData, oRet.GetType), Checkouts)
            Else
                Dim oDataSynchronizationMIMETOManager As New DataSynchronizationMIMETOManager()
                oRet = oDataSynchronizationMIMETOManager.CheckoutGetLastByMACAddress(sMACAddress, nTopRecs)
            End If
        Catch ex As Exception


            mTS.TraceEvent(TraceEventType.Error, 0, "Exception In " & MethodBase.GetCurrentMethod.Name & ex.Message)
            Throw ex
        End Try
        Return oRet

    End Function
    ''' <summary>
    ''' Same as CheckoutGetLastByMACAddress, but selected by machine name.
    ''' </summary>
    Public Function CheckoutGetLastByMachineName(ByVal sMachineName As String, ByVal nTopRecs As Integer) As Checkouts
        Dim oRet As New Checkouts
        Try


            LogmTSAgentInfo()
            If IsOnLine Or ForceOnline Then
                Dim sData As String
                sData = ServiceInstance.DataSyncServicesMIMETO.CheckoutGetLastByMachineName(sMachineName, nTopRecs)
                oRet = CType(WIC.Common.Utilities.FromXMLToObject(sData, oRet.GetType), Checkouts)
            Else
                Dim oDataSynchronizationMIMETOManager As New DataSynchronizationMIMETOManager()
                oRet = oDataSynchronizationMIMETOManager.CheckoutGetLastByMachineName(sMachineName, nTopRecs)
            End If
        Catch ex As Exception


            mTS.TraceEvent(TraceEventType.Error, 0, "Exception In " & MethodBase.GetCurrentMethod.Name & ex.Message)
            Throw ex
        End Try
        Return oRet

    End Function
    ''' <summary>
    ''' Returns an untyped DataSet. Unlike DataTable.ReadXml, DataSet.ReadXml can infer tables from
    ''' the reply when it carries no schema.
    ''' </summary>
    Public Function CheckoutMachineList(ByVal pDT As DataTable) As DataSet

        Dim oRet As New DataSet
        Try
            LogmTSAgentInfo()


            If IsOnLine Or ForceOnline Then
                Dim sData As String
                ' pDT is handed to the proxy as a DataTable, not turned into XML here. For the
                ' proxy to serialize it, pDT needs a TableName, like the table built in the string
                ' overload of MIMETO_MachineRegistrationSetApproved.
                sData = ServiceInstance.DataSyncServicesMIMETO.CheckoutMachineList(pDT)
                oRet.ReadXml(New System.IO.StringReader(sData))
            Else
                Dim oDataSynchronizationMIMETOManager As New DataSynchronizationMIMETOManager()
                oRet = oDataSynchronizationMIMETOManager.CheckoutMachineList(pDT)
            End If

        Catch ex As Exception
            mTS.TraceEvent(TraceEventType.Error, 0, "Exception In " & MethodBase.GetCurrentMethod.Name & ex.Message)
            Throw ex
        End Try
        Return oRet
    End Function
    ''' <summary>
    ''' Returns the Integer from whichever side runs. nRet has no explicit start value, so it is 0
    ''' until one of the branches assigns it.
    ''' </summary>
    Public Function DataSyncForceCheckIn(ByVal nCheckoutID As Integer) As Integer
        Dim nRet As Integer

        Try
            LogmTSAgentInfo()

            If IsOnLine Or ForceOnline Then
                nRet = ServiceInstance.DataSyncServicesMIMETO.DataSyncForceCheckIn(nCheckoutID)
            Else
                Dim oDataSynchronizationMIMETOManager As New DataSynchronizationMIMETOManager()
                nRet = oDataSynchronizationMIMETOManager.DataSyncForceCheckIn(nCheckoutID)
            End If
        Catch ex As Exception


            mTS.TraceEvent(TraceEventType.Error, 0, "Exception In " & MethodBase.GetCurrentMethod.Name & ex.Message)
            Throw ex
        End Try
        Return nRet
    End Function

    ''' <summary>
    ''' The XML reply is deserialized through FromXMLToObject, like the other object replies.
    ''' </summary>
    Public Function GetOverallMetrics() As Ralrivel.DataSynchronizationMIMETO.MIMETO_OverallMetrics
        Dim oRet As New Ralrivel.DataSynchronizationMIMETO.MIMETO_OverallMetrics
        Try
            LogmTSAgentInfo()


            If IsOnLine Or ForceOnline Then
                Dim sData As String
                sData = ServiceInstance.DataSyncServicesMIMETO.GetOverallMetrics()
                oRet = CType(WIC.Common.Utilities.FromXMLToObject(sData, oRet.GetType), Ralrivel.DataSynchronizationMIMETO.MIMETO_OverallMetrics)
            Else
                Dim oDataSynchronizationMIMETOManager As New DataSynchronizationMIMETOManager()
                oRet = oDataSynchronizationMIMETOManager.GetOverallMetrics()
            End If
        Catch ex As Exception
            mTS.TraceEvent(TraceEventType.Error, 0, "Exception In " & MethodBase.GetCurrentMethod.Name & ex.Message)
            Throw ex
        End Try
        Return oRet
    End Function
    ''' <summary>
    ''' Online, the reply is read into the typed dataset created before the Try, so the XML fills
    ''' that dataset's predefined tables. Offline, the manager's dataset replaces it.
    ''' </summary>
    Public Function rptMIMETO002(ByVal pDT As DataTable) As Ralrivel.DataSynchronizationMIMETO.dsReportMIMETO002
        Dim oRet As New Ralrivel.DataSynchronizationMIMETO.dsReportMIMETO002
        Try
            LogmTSAgentInfo()

            If IsOnLine Or ForceOnline Then
                Dim sData As String
                ' pDT goes to the proxy as a DataTable, as in CheckoutMachineList.
                sData = ServiceInstance.DataSyncServicesMIMETO.rptMIMETO002(pDT)
                oRet.ReadXml(New System.IO.StringReader(sData))
            Else
                Dim oDataSynchronizationMIMETOManager As New DataSynchronizationMIMETOManager()
                oRet = oDataSynchronizationMIMETOManager.rptMIMETO002(pDT)
            End If
        Catch ex As Exception
            mTS.TraceEvent(TraceEventType.Error, 0, "Exception In " & MethodBase.GetCurrentMethod.Name & ex.Message)
            Throw ex
        End Try
        Return oRet
    End Function
    Public Function rptMIMETO003(ByVal pDT As DataTable) As Ralrivel.DataSynchronizationMIMETO.dsOverallDataSyncMetrics
        Dim oRet As New Ralrivel.DataSynchronizationMIMETO.dsOverallDataSyncMetrics
        Try
            LogmTSAgentInfo()

            If IsOnLine Or ForceOnline Then
                Dim sData As String
                sData = ServiceInstance.DataSyncServicesMIMETO.rptMIMETO003(pDT)
                ' Same as rptMIMETO002: the reply must fit the tables of the typed dataset.
                oRet.ReadXml(New System.IO.StringReader(sData))
            Else
                Dim oDataSynchronizationMIMETOManager As New DataSynchronizationMIMETOManager()
                oRet = oDataSynchronizationMIMETOManager.rptMIMETO003(pDT)
            End If
        Catch ex As Exception
            mTS.TraceEvent(TraceEventType.Error, 0, "Exception In " & MethodBase.GetCurrentMethod.Name & ex.Message)
            Throw ex
        End Try
        Return oRet
    End Function
    ''' <summary>
    ''' Unlike the report methods, this typed dataset is rebuilt through FromXMLToObject rather than
    ''' filled by ReadXml. The reply must therefore be in the form that helper expects for this
    ''' type.
    ''' </summary>
    Public Function MIMETO_MachineRegistrationGet(ByVal pDTFilters As DataTable) As Ralrivel.DataSynchronizationMIMETO.dsMIMETO_MachineRegistration
        Dim oRet As New Ralrivel.DataSynchronizationMIMETO.dsMIMETO_MachineRegistration
        Try
            LogmTSAgentInfo()


            If IsOnLine Or ForceOnline Then
                Dim sData As String
                sData = ServiceInstance.DataSyncServicesMIMETO.MIMETO_MachineRegistrationGet(pDTFilters)
                oRet = CType(WIC.Common.Utilities.FromXMLToObject(sData, oRet.GetType), Ralrivel.DataSynchronizationMIMETO.dsMIMETO_MachineRegistration)
            Else
                Dim oDataSynchronizationMIMETOManager As New DataSynchronizationMIMETOManager()
                oRet = oDataSynchronizationMIMETOManager.MIMETO_MachineRegistrationGet(pDTFilters)
            End If
        Catch ex As Exception
            mTS.TraceEvent(TraceEventType.Error, 0, "Exception In " & MethodBase.GetCurrentMethod.Name & ex.Message)
            Throw ex
        End Try
        Return oRet
    End Function
    ''' <summary>
    ''' Takes a parameter table. The string overload below builds one and calls this method.
    ''' </summary>
    Public Function MIMETO_MachineRegistrationSetApproved(ByVal pDTFilters As DataTable) As Integer
        Dim nRet As Integer
        Try
            LogmTSAgentInfo()


            If IsOnLine Or ForceOnline Then
                nRet = ServiceInstance.DataSyncServicesMIMETO.MIMETO_MachineRegistrationSetApproved(pDTFilters)
            Else
                Dim oDataSynchronizationMIMETOManager As New DataSynchronizationMIMETOManager()
                nRet = oDataSynchronizationMIMETOManager.MIMETO_MachineRegistrationSetApproved(pDTFilters)
            End If
        Catch ex As Exception
            mTS.TraceEvent(TraceEventType.Error, 0, "Exception In " & MethodBase.GetCurrentMethod.Name & ex.Message)
            Throw ex
        End Try
        Return nRet
    End Function
    ''' <summary>
    ''' Builds a parameter table and forwards it, so the agent trace and routing all happen in the
    ''' DataTable overload. A failure is traced twice, once by that overload's Catch and again here.
    ''' Both lines carry the same method name, because the overloads share it.
    ''' </summary>
    Public Function MIMETO_MachineRegistrationSetApproved(ByVal sApproved As String, ByVal sClientComputerName As String, ByVal sMACAddress As String) As Integer
        Dim nRet As Integer
        Try


            ' The table is given a name and namespace. A DataTable with no name cannot be
            ' serialized, and on the remote path this table is handed to the service proxy.
            Dim dt As New DataTable("DTParms", "nsDTParms")
            dt.Columns.Add("Parameter", GetType(String))
            dt.Columns.Add("Value", GetType(String))

            ' Each row pairs a fixed parameter name with one argument. A call always yields three
            ' rows, Approved, ClientComputerName and MACAddress, in that order.
            dt.Rows.Add("Approved", sApproved)
            dt.Rows.Add("ClientComputerName", sClientComputerName)
            dt.Rows.Add("MACAddress", sMACAddress)
            nRet = MIMETO_MachineRegistrationSetApproved(dt)

        Catch ex As Exception
            mTS.TraceEvent(TraceEventType.Error, 0, "Exception In " & MethodBase.GetCurrentMethod.Name & ex.Message)
            Throw ex
        End Try
        Return nRet
    End Function

    ''' <summary>
    ''' Online, the reply is read into an untyped DataSet, so its tables come from the schema in the
    ''' XML or from what ReadXml infers. Offline, the manager's DataSet is returned as it is.
    ''' </summary>
    Public Function GetAllDSHistory(ByVal AgencyId As String) As DataSet


        Dim oDataSet As New DataSet
        Try
            LogmTSAgentInfo()

            If IsOnLine Or ForceOnline Then
                Dim serviceInstaceResponse As String
                serviceInstaceResponse = ServiceInstance.DataSyncServicesMIMETO.GetAllDSHistory(AgencyId)

                oDataSet.ReadXml(New System.IO.StringReader(serviceInstaceResponse))
            Else
                Dim AgencyManager As New DataSynchronizationMIMETOManager()
                oDataSet = AgencyManager.GetAllDSHistory(AgencyId)
            End If
        Catch ex As Exception

            mTS.TraceEvent(TraceEventType.Error, 0, "Exception In " & MethodBase.GetCurrentMethod.Name & ex.Message)
            Throw ex
        End Try

        Return oDataSet
    End Function
End Class
