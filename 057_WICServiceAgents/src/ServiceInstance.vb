' Hands out shared, lazily created web service agents, one per service area, all pointed at the
' server base address from the loaded session settings. On first use, each accessor builds its
' agent and points its Url at the agent's own file name under WicServicesURL. It then applies the
' common PreAuthenticate flag, Timeout(), Proxy() and credentials for the current thread
' principal. Later calls return the same cached instance, except NonWicServices, which builds and
' configures a fresh agent on every call. The agents live in Shared fields for the whole process,
' so the credentials chosen at creation persist until ResetSecurityCredentials is called after the
' thread principal changes.
Imports WIC.Common
Imports WIC.Security

Public Class ServiceInstance
    ''' <summary>
    ''' Shared cache of configured agents. Each field stays Nothing until its accessor first runs,
    ''' and ResetSecurityCredentials uses that Nothing test to tell which agents exist and need new
    ''' credentials.
    ''' </summary>
    Private Shared mVendorServices As ServiceAgents.VendorServices.VendorServices
    Private Shared mSystemServices As ServiceAgents.SystemServices.SystemService
    Private Shared mParticipantServices As ServiceAgents.ParticipantServices.ParticipantServices
    Private Shared mSecurityServices As ServiceAgents.SecurityServices.SecurityServices
    Private Shared mFoodInstrumentServices As ServiceAgents.FoodInstrumentServices.FoodInstrumentService
    Private Shared mDataSyncServices As ServiceAgents.DataSyncServices.DataSyncServices
    Private Shared mDataSyncServicesMIMETO As ServiceAgents.DataSyncServicesMIMETO.DataSyncServicesMIMETO
    Private Shared mDirectDistributionServices As ServiceAgents.DirectDistributionServices.DirectDistributionServices
    Private Shared mInventoryServices As ServiceAgents.InventoryServices.InventoryServices
    Private Shared mFinancialServices As WIC.ServiceAgents.FinancialServices.FinancialServices
    Private Shared mCaseLoadServices As ServiceAgents.CaseLoadServices.CaseLoadServices
    Private Shared mCalendarServices As ServiceAgents.CalendarServices.CalendarServices
    Private Shared mBreastfeedingServices As ServiceAgents.BreastfeedingServices.BreastfeedingServices
    Private Shared mBatchProcessService As ServiceAgents.BatchProcessService.BatchProcessService
    Private Shared mVendorAlertService As ServiceAgents.VendorAlertService.VendorAlertService
    ''' <summary>
    ''' Unlike the other fields, this one is created during type initialization, so it is never
    ''' Nothing. ResetSecurityCredentials therefore always updates it, and NonWicServices replaces
    ''' it with a fully configured instance on each call.
    ''' </summary>
    Private Shared mNonWicServices As New ServiceAgents.NonWicAppServices.NonWicAppServices

    ''' <summary>
    ''' Settings are loaded only inside the Nothing check, so after the first call this returns the
    ''' cached agent without reading SessionSettings again.
    ''' </summary>
    Public Shared Function BreastfeedingServices() As WIC.ServiceAgents.BreastfeedingServices.BreastfeedingServices
        If mBreastfeedingServices Is Nothing Then
            Dim Settings As New SessionSettings
            ' The instance made by New is replaced at once, so only the values returned by
            ' SessionSettings.Load are read below.
            Settings = SessionSettings.Load()
            mBreastfeedingServices = New WIC.ServiceAgents.BreastfeedingServices.BreastfeedingServices
            ' The agent's default Url is reduced to its last segment, for example Foo.asmx, and
            ' joined to WicServicesURL. If the base ends with a slash the two are joined directly;
            ' otherwise Path.Combine inserts the platform directory separator between them.
            mBreastfeedingServices.Url = System.IO.Path.Combine(Settings.WicServicesURL, System.IO.Path.GetFileName(mBreastfeedingServices.Url))
            mBreastfeedingServices.PreAuthenticate = True
            ' Timeout() currently yields -1, so every agent gets the same value from one place.
            mBreastfeedingServices.Timeout = Timeout()
            mBreastfeedingServices.Proxy = Proxy()
            ' The identity must implement IUser; otherwise CType throws InvalidCastException to
            ' the caller. The credentials are fixed for this agent until ResetSecurityCredentials
            ' replaces them.
            mBreastfeedingServices.Credentials = CredentialProvider.GetCredentials(CType(System.Threading.Thread.CurrentPrincipal.Identity, IUser))
        End If
        Return mBreastfeedingServices
    End Function

    ''' <summary>
    ''' Always builds a new agent and overwrites the shared field, so each caller gets a separate
    ''' instance configured from settings loaded on this call. ResetSecurityCredentials reaches only
    ''' the most recently created one.
    ''' </summary>
    Public Shared Function NonWicServices() As WIC.ServiceAgents.NonWicAppServices.NonWicAppServices
        Dim Settings As New SessionSettings
        Settings = SessionSettings.Load()
        mNonWicServices = New WIC.ServiceAgents.NonWicAppServices.NonWicAppServices
        ' Read before any change, so the Url used here is the agent's built-in default, not one
        ' set by an earlier call.
        mNonWicServices.Url = System.IO.Path.Combine(Settings.WicServicesURL, System.IO.Path.GetFileName(mNonWicServices.Url))
        mNonWicServices.PreAuthenticate = True
        mNonWicServices.Timeout = Timeout()
        mNonWicServices.Proxy = Proxy()
        mNonWicServices.Credentials = CredentialProvider.GetCredentials(CType(System.Threading.Thread.CurrentPrincipal.Identity, IUser))

        Return mNonWicServices
    End Function
    ''' <summary>
    ''' Same lazy pattern as BreastfeedingServices: settings are loaded and the agent is configured
    ''' only on the first call.
    ''' </summary>
    Public Shared Function BatchProcessService() As WIC.ServiceAgents.BatchProcessService.BatchProcessService
        If mBatchProcessService Is Nothing Then
            Dim Settings As New SessionSettings
            Settings = SessionSettings.Load()
            mBatchProcessService = New WIC.ServiceAgents.BatchProcessService.BatchProcessService
            mBatchProcessService.Url = System.IO.Path.Combine(Settings.WicServicesURL, System.IO.Path.GetFileName(mBatchProcessService.Url))
            mBatchProcessService.PreAuthenticate = True
            mBatchProcessService.Timeout = Timeout()
            mBatchProcessService.Proxy = Proxy()
            mBatchProcessService.Credentials = CredentialProvider.GetCredentials(CType(System.Threading.Thread.CurrentPrincipal.Identity, IUser))
        End If
        Return mBatchProcessService
    End Function

    ''' <summary>
    ''' First call creates and configures the calendar agent. Later calls return it unchanged, even
    ''' if WicServicesURL or the proxy setting has since changed.
    ''' </summary>
    Public Shared Function CalendarServices() As WIC.ServiceAgents.CalendarServices.CalendarServices
        If mCalendarServices Is Nothing Then
            Dim Settings As New SessionSettings
            Settings = SessionSettings.Load()
            mCalendarServices = New WIC.ServiceAgents.CalendarServices.CalendarServices
            mCalendarServices.Url = System.IO.Path.Combine(Settings.WicServicesURL, System.IO.Path.GetFileName(mCalendarServices.Url))
            mCalendarServices.PreAuthenticate = True
            mCalendarServices.Timeout = Timeout()
            mCalendarServices.Proxy = Proxy()
            mCalendarServices.Credentials = CredentialProvider.GetCredentials(CType(System.Threading.Thread.CurrentPrincipal.Identity, IUser))
        End If
        Return mCalendarServices
    End Function

    ''' <summary>
    ''' From here on, the accessors load settings on every call, before the cache check, although
    ''' only the call that creates the agent reads them.
    ''' </summary>
    Public Shared Function CaseLoadServices() As WIC.ServiceAgents.CaseLoadServices.CaseLoadServices
        Dim Settings As New SessionSettings
        Settings = SessionSettings.Load()

        If mCaseLoadServices Is Nothing Then
            mCaseLoadServices = New WIC.ServiceAgents.CaseLoadServices.CaseLoadServices()
            ' Same Url rewrite as the other agents: only the file name of the default Url
            ' survives, under the configured base.
            mCaseLoadServices.Url = System.IO.Path.Combine(Settings.WicServicesURL, System.IO.Path.GetFileName(mCaseLoadServices.Url))
            mCaseLoadServices.PreAuthenticate = True
            mCaseLoadServices.Timeout = Timeout()
            mCaseLoadServices.Proxy = Proxy()
            mCaseLoadServices.Credentials = CredentialProvider.GetCredentials(CType(System.Threading.Thread.CurrentPrincipal.Identity, IUser))
        End If

        Return mCaseLoadServices
    End Function

    ''' <summary>
    ''' Lazily creates the financial agent; once cached, later calls return it with the Url, proxy
    ''' and timeout chosen on the first call.
    ''' </summary>
    Public Shared Function FinancialServices() As WIC.ServiceAgents.FinancialServices.FinancialServices

        Dim Settings As New SessionSettings
        Settings = SessionSettings.Load()

        If mFinancialServices Is Nothing Then

            mFinancialServices = New WIC.ServiceAgents.FinancialServices.FinancialServices()
            mFinancialServices.Url = System.IO.Path.Combine(Settings.WicServicesURL, System.IO.Path.GetFileName(mFinancialServices.Url))
            mFinancialServices.PreAuthenticate = True
            mFinancialServices.Timeout = Timeout()
            mFinancialServices.Proxy = Proxy()
            mFinancialServices.Credentials = CredentialProvider.GetCredentials(CType(System.Threading.Thread.CurrentPrincipal.Identity, IUser))

        End If


        Return mFinancialServices
    End Function

    ''' <summary>
    ''' Same lazy creation and configuration as CaseLoadServices, for the inventory agent.
    ''' </summary>
    Public Shared Function InventoryServices() As WIC.ServiceAgents.InventoryServices.InventoryServices
        Dim Settings As New SessionSettings
        Settings = SessionSettings.Load()

        If mInventoryServices Is Nothing Then
            mInventoryServices = New WIC.ServiceAgents.InventoryServices.InventoryServices()
            mInventoryServices.Url = System.IO.Path.Combine(Settings.WicServicesURL, System.IO.Path.GetFileName(mInventoryServices.Url))
            mInventoryServices.PreAuthenticate = True
            mInventoryServices.Timeout = Timeout()
            mInventoryServices.Proxy = Proxy()
            mInventoryServices.Credentials = CredentialProvider.GetCredentials(CType(System.Threading.Thread.CurrentPrincipal.Identity, IUser))
        End If

        Return mInventoryServices
    End Function

    ''' <summary>
    ''' Same lazy creation and configuration as CaseLoadServices, for the direct distribution agent.
    ''' </summary>
    Public Shared Function DirectDistributionServices() As WIC.ServiceAgents.DirectDistributionServices.DirectDistributionServices
        Dim Settings As New SessionSettings
        Settings = SessionSettings.Load()

        If mDirectDistributionServices Is Nothing Then
            mDirectDistributionServices = New WIC.ServiceAgents.DirectDistributionServices.DirectDistributionServices()
            mDirectDistributionServices.Url = System.IO.Path.Combine(Settings.WicServicesURL, System.IO.Path.GetFileName(mDirectDistributionServices.Url))
            mDirectDistributionServices.PreAuthenticate = True
            mDirectDistributionServices.Timeout = Timeout()
            mDirectDistributionServices.Proxy = Proxy()
            mDirectDistributionServices.Credentials = CredentialProvider.GetCredentials(CType(System.Threading.Thread.CurrentPrincipal.Identity, IUser))
        End If

        Return mDirectDistributionServices
    End Function

    ''' <summary>
    ''' Lazily creates the data sync agent. It differs from the others only in setting the timeout
    ''' explicitly after the shared configuration.
    ''' </summary>
    Public Shared Function DataSyncServices() As WIC.ServiceAgents.DataSyncServices.DataSyncServices
        Dim Settings As New SessionSettings
        Settings = SessionSettings.Load()

        If mDataSyncServices Is Nothing Then
            mDataSyncServices = New WIC.ServiceAgents.DataSyncServices.DataSyncServices()
            mDataSyncServices.Url = System.IO.Path.Combine(Settings.WicServicesURL, System.IO.Path.GetFileName(mDataSyncServices.Url))
            mDataSyncServices.PreAuthenticate = True
            mDataSyncServices.Timeout = Timeout()
            mDataSyncServices.Proxy = Proxy()
            mDataSyncServices.Credentials = CredentialProvider.GetCredentials(CType(System.Threading.Thread.CurrentPrincipal.Identity, IUser))
            ' Overrides the value from Timeout() with -1 directly. Today both are -1, but this
            ' agent keeps -1 even if Timeout() is changed to return something else.
            mDataSyncServices.Timeout = -1
        End If

        Return mDataSyncServices
    End Function
    ''' <summary>
    ''' Create a func that will return a DataSyncServicesMIMETO given the current locality.
    ''' </summary>
    ''' <returns>DataSyncServicesMIMETO Instance</returns>
    Public Shared Function DataSyncServicesMIMETO() As WIC.ServiceAgents.DataSyncServicesMIMETO.DataSyncServicesMIMETO
        Dim Settings As New SessionSettings
        Settings = SessionSettings.Load()

        ' Cached like the other agents, so WicServicesURL as loaded on the first call fixes the
        ' Url. ResetSecurityCredentials later changes only Credentials, not the Url or proxy.
        If mDataSyncServicesMIMETO Is Nothing Then
            mDataSyncServicesMIMETO = New ServiceAgents.DataSyncServicesMIMETO.DataSyncServicesMIMETO()
            mDataSyncServicesMIMETO.Url = System.IO.Path.Combine(Settings.WicServicesURL, System.IO.Path.GetFileName(mDataSyncServicesMIMETO.Url))
            mDataSyncServicesMIMETO.PreAuthenticate = True
            mDataSyncServicesMIMETO.Timeout = Timeout()
            mDataSyncServicesMIMETO.Proxy = Proxy()
            mDataSyncServicesMIMETO.Credentials = CredentialProvider.GetCredentials(CType(System.Threading.Thread.CurrentPrincipal.Identity, IUser))
            ' As in DataSyncServices, -1 is set after Timeout() so this agent is independent of
            ' whatever Timeout() returns.
            mDataSyncServicesMIMETO.Timeout = -1
        End If

        Return mDataSyncServicesMIMETO
    End Function

    ''' <summary>
    ''' Lazily creates the vendor agent with the shared Url, proxy, timeout and credential setup.
    ''' </summary>
    Public Shared Function VendorServices() As WIC.ServiceAgents.VendorServices.VendorServices
        Dim Settings As New SessionSettings
        Settings = SessionSettings.Load()

        If mVendorServices Is Nothing Then
            mVendorServices = New WIC.ServiceAgents.VendorServices.VendorServices()
            mVendorServices.Url = System.IO.Path.Combine(Settings.WicServicesURL, System.IO.Path.GetFileName(mVendorServices.Url))
            mVendorServices.PreAuthenticate = True
            mVendorServices.Timeout = Timeout()
            mVendorServices.Proxy = Proxy()
            mVendorServices.Credentials = CredentialProvider.GetCredentials(CType(System.Threading.Thread.CurrentPrincipal.Identity, IUser))
        End If

        Return mVendorServices
    End Function

    ''' <summary>
    ''' The accessor is plural but the agent type is SystemService; it follows the same lazy pattern
    ''' as the other accessors.
    ''' </summary>
    Public Shared Function SystemServices() As WIC.ServiceAgents.SystemServices.SystemService
        Dim Settings As New SessionSettings
        Settings = SessionSettings.Load()

        If mSystemServices Is Nothing Then
            mSystemServices = New WIC.ServiceAgents.SystemServices.SystemService()
            mSystemServices.Url = System.IO.Path.Combine(Settings.WicServicesURL, System.IO.Path.GetFileName(mSystemServices.Url))
            mSystemServices.PreAuthenticate = True
            mSystemServices.Timeout = Timeout()
            mSystemServices.Proxy = Proxy()
            mSystemServices.Credentials = CredentialProvider.GetCredentials(CType(System.Threading.Thread.CurrentPrincipal.Identity, IUser))
        End If

        Return mSystemServices
    End Function

    ''' <summary>
    ''' Lazily creates the participant agent with the shared configuration.
    ''' </summary>
    Public Shared Function ParticipantServices() As WIC.ServiceAgents.ParticipantServices.ParticipantServices
        Dim Settings As New SessionSettings
        Settings = SessionSettings.Load()

        If mParticipantServices Is Nothing Then
            mParticipantServices = New WIC.ServiceAgents.ParticipantServices.ParticipantServices()
            mParticipantServices.Url = System.IO.Path.Combine(Settings.WicServicesURL, System.IO.Path.GetFileName(mParticipantServices.Url))
            mParticipantServices.PreAuthenticate = True
            mParticipantServices.Timeout = Timeout()
            mParticipantServices.Proxy = Proxy()
            mParticipantServices.Credentials = CredentialProvider.GetCredentials(CType(System.Threading.Thread.CurrentPrincipal.Identity, IUser))
        End If

        Return mParticipantServices
    End Function

    ''' <summary>
    ''' Lazily creates the security agent. Its credentials come from the principal current at
    ''' creation, like every other agent.
    ''' </summary>
    Public Shared Function SecurityServices() As WIC.ServiceAgents.SecurityServices.SecurityServices
        Dim Settings As New SessionSettings
        Settings = SessionSettings.Load()

        If mSecurityServices Is Nothing Then
            mSecurityServices = New WIC.ServiceAgents.SecurityServices.SecurityServices()
            mSecurityServices.Url = System.IO.Path.Combine(Settings.WicServicesURL, System.IO.Path.GetFileName(mSecurityServices.Url))
            mSecurityServices.PreAuthenticate = True
            mSecurityServices.Timeout = Timeout()
            mSecurityServices.Proxy = Proxy()
            mSecurityServices.Credentials = CredentialProvider.GetCredentials(CType(System.Threading.Thread.CurrentPrincipal.Identity, IUser))
        End If

        Return mSecurityServices
    End Function

    ''' <summary>
    ''' Lazily creates the food instrument agent, whose type name is FoodInstrumentService.
    ''' </summary>
    Public Shared Function FoodInstrumentServices() As WIC.ServiceAgents.FoodInstrumentServices.FoodInstrumentService
        Dim Settings As New SessionSettings
        Settings = SessionSettings.Load()

        If mFoodInstrumentServices Is Nothing Then
            mFoodInstrumentServices = New WIC.ServiceAgents.FoodInstrumentServices.FoodInstrumentService()
            mFoodInstrumentServices.Url = System.IO.Path.Combine(Settings.WicServicesURL, System.IO.Path.GetFileName(mFoodInstrumentServices.Url))
            mFoodInstrumentServices.PreAuthenticate = True
            mFoodInstrumentServices.Timeout = Timeout()
            mFoodInstrumentServices.Proxy = Proxy()
            mFoodInstrumentServices.Credentials = CredentialProvider.GetCredentials(CType(System.Threading.Thread.CurrentPrincipal.Identity, IUser))
        End If

        Return mFoodInstrumentServices
    End Function

    ''' <summary>
    ''' Same lazy pattern as BreastfeedingServices, written with a With block; settings are loaded
    ''' only when the agent is first created.
    ''' </summary>
    Public Shared Function VendorAlertService() As WIC.ServiceAgents.VendorAlertService.VendorAlertService
        If mVendorAlertService Is Nothing Then
            Dim settings As New SessionSettings
            settings = SessionSettings.Load()

            mVendorAlertService = New WIC.ServiceAgents.VendorAlertService.VendorAlertService

            With mVendorAlertService
                ' Inside the With block, .Url on the right still reads the agent's default
                ' address, because it is evaluated before the assignment replaces it.
                .Url = System.IO.Path.Combine(settings.WicServicesURL, System.IO.Path.GetFileName(.Url))
                .PreAuthenticate = True
                .Timeout = Timeout()
                .Proxy = Proxy()
                .Credentials = CredentialProvider.GetCredentials(CType(System.Threading.Thread.CurrentPrincipal.Identity, IUser))
            End With
        End If

        Return mVendorAlertService
    End Function

    ''' <summary>
    ''' Always returns -1. The Try/Finally wrapper does not change the result, and every accessor
    ''' passes this value to its agent's Timeout.
    ''' </summary>
    Public Shared Function Timeout() As Integer
        Try
            Return -1
        Catch ex As Exception
        Finally
            Dim Settings As WIC.Common.SessionSettings = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Builds the proxy for each newly created agent from the WebServerProxy setting, loading
    ''' settings afresh on every call.
    ''' </summary>
    Public Shared Function Proxy() As System.Net.WebProxy
        Dim webProxy As System.Net.WebProxy = Nothing
        Try
            Dim Settings As WIC.Common.SessionSettings = Nothing
            Settings = SessionSettings.Load()
            ' An empty WebServerProxy leaves webProxy as Nothing. A Nothing value throws
            ' NullReferenceException on Length, and a malformed address throws UriFormatException
            ' in the Uri constructor; both are swallowed by the Catch, so Nothing is returned.
            If Settings.WebServerProxy.Length > 0 Then
                webProxy = New System.Net.WebProxy(New Uri(Settings.WebServerProxy))

                ' With BypassProxyOnLocal False, requests to local addresses also go through the
                ' configured proxy.
                webProxy.BypassProxyOnLocal = False
            End If
        Catch ex As Exception
        Finally
            Dim Settings As WIC.Common.SessionSettings = Nothing
        End Try

        ' Returns Nothing when no proxy is configured or building one failed. In either case the
        ' caller assigns that Nothing to the agent's Proxy.
        Return webProxy
    End Function
    ''' <summary>
    ''' This function needs to be called when the Security Context changes. 
    ''' It refreshes the objects in the WIC.ServiceAgents so the agents 
    ''' come up with the related locality-specific credentials.
    ''' </summary>
    Public Shared Sub ResetSecurityCredentials()
        ' Credentials are computed once, before any agent is touched, so a failed lookup or cast
        ' leaves every cached agent unchanged. The exception then reaches the caller through the
        ' rethrow.
        Try
            Dim credentials As System.Net.ICredentials = CredentialProvider.GetCredentials(CType(System.Threading.Thread.CurrentPrincipal.Identity, IUser))
            ' Only agents already created are updated, all sharing the same credentials object.
            ' Agents still Nothing will read the then-current principal when their accessor first
            ' builds them. Url, Proxy and Timeout are not refreshed here.
            If Not mVendorServices Is Nothing Then
                mVendorServices.Credentials = credentials
            End If
            If Not mSystemServices Is Nothing Then
                mSystemServices.Credentials = credentials
            End If
            If Not mSecurityServices Is Nothing Then
                mSecurityServices.Credentials = credentials
            End If
            If Not mFoodInstrumentServices Is Nothing Then
                mFoodInstrumentServices.Credentials = credentials
            End If
            If Not mBreastfeedingServices Is Nothing Then
                mBreastfeedingServices.Credentials = credentials
            End If
            ' Never Nothing, because of its field initializer, so this branch always runs. It
            ' updates the instance last built by NonWicServices, or the initial unconfigured one
            ' if NonWicServices has not been called.
            If Not mNonWicServices Is Nothing Then
                mNonWicServices.Credentials = credentials
            End If
            If Not mBatchProcessService Is Nothing Then
                mBatchProcessService.Credentials = credentials
            End If
            If Not mCalendarServices Is Nothing Then
                mCalendarServices.Credentials = credentials
            End If
            If Not mCaseLoadServices Is Nothing Then
                mCaseLoadServices.Credentials = credentials
            End If
            If Not mDataSyncServices Is Nothing Then
                mDataSyncServices.Credentials = credentials
            End If
            If Not mDataSyncServicesMIMETO Is Nothing Then
                mDataSyncServicesMIMETO.Credentials = credentials
            End If
            If Not mDirectDistributionServices Is Nothing Then
                mDirectDistributionServices.Credentials = credentials
            End If
            If Not mFinancialServices Is Nothing Then
                mFinancialServices.Credentials = credentials
            End If
            If Not mInventoryServices Is Nothing Then
                mInventoryServices.Credentials = credentials
            End If
            If Not mParticipantServices Is Nothing Then
                mParticipantServices.Credentials = credentials
            End If
            If Not mVendorAlertService Is Nothing Then
                mVendorAlertService.Credentials = credentials
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Sub
End Class
