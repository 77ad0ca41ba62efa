' Hands out one shared client object per service endpoint, each pointed at the base address from
' the loaded session settings. Each accessor builds its client on first call and sets its Url by
' joining the settings' WicServicesURL with the file name of the client's own default Url. It then
' turns on PreAuthenticate and applies the shared Timeout and Proxy values, plus credentials built
' from the current thread principal; later calls return the same object from a Shared field.
' NonWicServices is the exception: it builds and configures a fresh client on every call.
' Credentials are captured when a client is built, so ResetSecurityCredentials must run after the
' thread principal changes for existing clients to use the new user.
Option Strict On
Option Explicit On 

Imports WIC.LocalCache.SystemServices
Imports WIC.LocalCache.SecurityServices
Imports WIC.LocalCache.VendorServices
Imports WIC.LocalCache.ParticipantServices
Imports WIC.LocalCache.FoodInstrumentServices
Imports WIC.LocalCache.BreastfeedingServices
Imports WIC.LocalCache.NonWicAppServices
Imports WIC.LocalCache.BatchProcessService
Imports WIC.LocalCache.CalendarServices
Imports WIC.LocalCache.CaseLoadServices
Imports WIC.LocalCache.DataSyncServices
Imports WIC.LocalCache.DataSyncServicesMIMETO
Imports WIC.LocalCache.DirectDistributionServices
Imports WIC.LocalCache.FinancialServices
Imports WIC.LocalCache.InventoryServices
Imports WIC.LocalCache.VendorAlertService

Imports System.Security.Principal
Imports System.Threading
Imports WIC.Common
Imports WIC.Security


Public Class ServiceInstance

    ''' <summary>
    ''' These Shared fields are shared by every caller in the process. Each stays Nothing until its
    ''' accessor first runs, and ResetSecurityCredentials leaves any that are still Nothing
    ''' untouched, because those will read the current credentials when they are built.
    ''' </summary>
    Private Shared mVendorServices As VendorServices.VendorServices
    Private Shared mSystemServices As SystemServices.SystemService
    Private Shared mParticipantServices As ParticipantServices.ParticipantServices
    Private Shared mSecurityServices As SecurityServices.SecurityServices
    Private Shared mFoodInstrumentServices As FoodInstrumentServices.FoodInstrumentService
    Private Shared mDataSyncServices As DataSyncServices.DataSyncServices
    Private Shared mDataSyncServicesMIMETO As DataSyncServicesMIMETO.DataSyncServicesMIMETO
    Private Shared mDirectDistributionServices As DirectDistributionServices.DirectDistributionServices
    Private Shared mInventoryServices As InventoryServices.InventoryServices
    Private Shared mFinancialServices As FinancialServices.FinancialServices
    Private Shared mCaseLoadServices As CaseLoadServices.CaseLoadServices
    Private Shared mCalendarServices As CalendarServices.CalendarServices
    Private Shared mBreastfeedingServices As BreastfeedingServices.BreastfeedingServices
    Private Shared mBatchProcessService As BatchProcessService.BatchProcessService
    Private Shared mVendorAlertService As VendorAlertService.VendorAlertService
    ''' <summary>
    ''' This field, unlike the others, is filled when the type initializes, so it is never Nothing.
    ''' NonWicServices replaces it with a newly configured object before anything is handed out, so
    ''' the instance created here is only ever reached by ResetSecurityCredentials.
    ''' </summary>
    Private Shared mNonWicServices As NonWicAppServices.NonWicAppServices = New NonWicAppServices.NonWicAppServices()

    ''' <summary>
    ''' Builds the client on the first call only. Settings are loaded inside the If, so a later
    ''' change to WicServicesURL or the proxy setting does not reach a client that already exists.
    ''' </summary>
    Public Shared Function BreastfeedingServices() As BreastfeedingServices.BreastfeedingServices
        If mBreastfeedingServices Is Nothing Then
            Dim lSessionSettings As SessionSettings
            lSessionSettings = New SessionSettings()
            lSessionSettings = SessionSettings.Load()

            ' The field is assigned before the remaining setup. If a later line throws, for
            ' example the identity cast, the next call finds the field set and returns the client
            ' as far as it got, without retrying the rest.
            mBreastfeedingServices = New BreastfeedingServices.BreastfeedingServices()
            ' The right-hand side reads the Url the client was constructed with before it is
            ' overwritten. If that default ends in a segment Name.asmx and WicServicesURL is a
            ' base B ending in "/", the result is B/Name.asmx. Without a trailing separator,
            ' Path.Combine inserts the platform directory separator instead.
            mBreastfeedingServices.Url = System.IO.Path.Combine(lSessionSettings.WicServicesURL, System.IO.Path.GetFileName(mBreastfeedingServices.Url))
            mBreastfeedingServices.PreAuthenticate = True
            ' ServiceInstance.Timeout always returns -1, the same value as
            ' System.Threading.Timeout.Infinite.
            mBreastfeedingServices.Timeout = ServiceInstance.Timeout
            mBreastfeedingServices.Proxy = ServiceInstance.Proxy
            ' CType to the IUser interface throws InvalidCastException if the current identity
            ' does not implement it. The credentials obtained here stay on the client until
            ' ResetSecurityCredentials replaces them.
            mBreastfeedingServices.Credentials = CredentialProvider.GetCredentials(CType(Thread.CurrentPrincipal.Identity, WIC.Security.IUser))
        End If

        Return mBreastfeedingServices
    End Function

    ''' <summary>
    ''' Creates and configures a new client on every call, rereading the settings each time, so
    ''' changes to the service URL or proxy setting take effect at once. Callers that kept an
    ''' earlier result keep the old object, and ResetSecurityCredentials only updates the one stored
    ''' most recently.
    ''' </summary>
    Public Shared Function NonWicServices() As NonWicAppServices.NonWicAppServices
        Dim lSessionSettings As SessionSettings
        lSessionSettings = New SessionSettings()
        lSessionSettings = SessionSettings.Load()

        mNonWicServices = New NonWicAppServices.NonWicAppServices()
        mNonWicServices.Url = System.IO.Path.Combine(lSessionSettings.WicServicesURL, System.IO.Path.GetFileName(mNonWicServices.Url))
        mNonWicServices.PreAuthenticate = True
        mNonWicServices.Timeout = ServiceInstance.Timeout
        mNonWicServices.Proxy = ServiceInstance.Proxy()
        mNonWicServices.Credentials = CredentialProvider.GetCredentials(CType(Thread.CurrentPrincipal.Identity, WIC.Security.IUser))

        Return mNonWicServices
    End Function

    ''' <summary>
    ''' Follows the same build-once pattern as BreastfeedingServices, with settings loaded only when
    ''' the client is first created.
    ''' </summary>
    Public Shared Function BatchProcessService() As BatchProcessService.BatchProcessService
        If mBatchProcessService Is Nothing Then
            Dim lSessionSettings As SessionSettings
            lSessionSettings = New SessionSettings()
            lSessionSettings = SessionSettings.Load()

            mBatchProcessService = New BatchProcessService.BatchProcessService()
            mBatchProcessService.Url = System.IO.Path.Combine(lSessionSettings.WicServicesURL, System.IO.Path.GetFileName(mBatchProcessService.Url))
            mBatchProcessService.PreAuthenticate = True
            mBatchProcessService.Timeout = ServiceInstance.Timeout
            mBatchProcessService.Proxy = ServiceInstance.Proxy
            mBatchProcessService.Credentials = CredentialProvider.GetCredentials(CType(Thread.CurrentPrincipal.Identity, WIC.Security.IUser))
        End If

        Return mBatchProcessService
    End Function

    ''' <summary>
    ''' Follows the same build-once pattern, loading settings only on the first call.
    ''' </summary>
    Public Shared Function CalendarServices() As CalendarServices.CalendarServices
        If mCalendarServices Is Nothing Then
            Dim lSessionSettings As SessionSettings
            lSessionSettings = New SessionSettings()
            lSessionSettings = SessionSettings.Load()

            mCalendarServices = New CalendarServices.CalendarServices()
            mCalendarServices.Url = System.IO.Path.Combine(lSessionSettings.WicServicesURL, System.IO.Path.GetFileName(mCalendarServices.Url))
            mCalendarServices.PreAuthenticate = True
            mCalendarServices.Timeout = ServiceInstance.Timeout
            mCalendarServices.Proxy = ServiceInstance.Proxy
            mCalendarServices.Credentials = CredentialProvider.GetCredentials(CType(Thread.CurrentPrincipal.Identity, WIC.Security.IUser))
        End If

        Return mCalendarServices
    End Function

    ''' <summary>
    ''' Unlike the accessors above, this one loads the settings on every call, even when the client
    ''' is cached. The loaded values are only used while building, so a cached client keeps its
    ''' original Url, but a failure in SessionSettings.Load surfaces on each call.
    ''' </summary>
    Public Shared Function CaseLoadServices() As CaseLoadServices.CaseLoadServices
        Dim lSessionSettings As SessionSettings
        lSessionSettings = New SessionSettings()
        lSessionSettings = SessionSettings.Load()

        If mCaseLoadServices Is Nothing Then
            mCaseLoadServices = New CaseLoadServices.CaseLoadServices()
            mCaseLoadServices.Url = System.IO.Path.Combine(lSessionSettings.WicServicesURL, System.IO.Path.GetFileName(mCaseLoadServices.Url))
            mCaseLoadServices.PreAuthenticate = True
            mCaseLoadServices.Timeout = ServiceInstance.Timeout
            mCaseLoadServices.Proxy = ServiceInstance.Proxy
            mCaseLoadServices.Credentials = CredentialProvider.GetCredentials(CType(Thread.CurrentPrincipal.Identity, WIC.Security.IUser))
        End If

        Return mCaseLoadServices
    End Function

    ''' <summary>
    ''' Follows the same pattern as CaseLoadServices: settings are read on every call and applied
    ''' only when the client is first built.
    ''' </summary>
    Public Shared Function FinancialServices() As FinancialServices.FinancialServices
        Dim lSessionSettings As SessionSettings
        lSessionSettings = New SessionSettings()
        lSessionSettings = SessionSettings.Load()

        If mFinancialServices Is Nothing Then
            mFinancialServices = New FinancialServices.FinancialServices()
            mFinancialServices.Url = System.IO.Path.Combine(lSessionSettings.WicServicesURL, System.IO.Path.GetFileName(mFinancialServices.Url))
            mFinancialServices.PreAuthenticate = True
            mFinancialServices.Timeout = ServiceInstance.Timeout
            mFinancialServices.Proxy = ServiceInstance.Proxy
            ' The credentials belong to whoever is the thread principal at the moment of first
            ' use.
            mFinancialServices.Credentials = CredentialProvider.GetCredentials(CType(Thread.CurrentPrincipal.Identity, WIC.Security.IUser))

        End If

        Return mFinancialServices
    End Function

    ''' <summary>
    ''' Same pattern: settings are loaded on every call and used only when the client is first
    ''' created.
    ''' </summary>
    Public Shared Function InventoryServices() As InventoryServices.InventoryServices
        Dim lSessionSettings As SessionSettings
        lSessionSettings = New SessionSettings()
        lSessionSettings = SessionSettings.Load()

        If mInventoryServices Is Nothing Then
            mInventoryServices = New InventoryServices.InventoryServices()
            mInventoryServices.Url = System.IO.Path.Combine(lSessionSettings.WicServicesURL, System.IO.Path.GetFileName(mInventoryServices.Url))
            mInventoryServices.PreAuthenticate = True
            mInventoryServices.Timeout = ServiceInstance.Timeout
            mInventoryServices.Proxy = ServiceInstance.Proxy
            mInventoryServices.Credentials = CredentialProvider.GetCredentials(CType(Thread.CurrentPrincipal.Identity, WIC.Security.IUser))
        End If

        Return mInventoryServices
    End Function

    ''' <summary>
    ''' Same pattern: a cached client ignores the settings loaded on later calls.
    ''' </summary>
    Public Shared Function DirectDistributionServices() As DirectDistributionServices.DirectDistributionServices
        Dim lSessionSettings As SessionSettings
        lSessionSettings = New SessionSettings()
        lSessionSettings = SessionSettings.Load()

        If mDirectDistributionServices Is Nothing Then
            mDirectDistributionServices = New DirectDistributionServices.DirectDistributionServices()
            mDirectDistributionServices.Url = System.IO.Path.Combine(lSessionSettings.WicServicesURL, System.IO.Path.GetFileName(mDirectDistributionServices.Url))
            mDirectDistributionServices.PreAuthenticate = True
            mDirectDistributionServices.Timeout = ServiceInstance.Timeout
            mDirectDistributionServices.Proxy = ServiceInstance.Proxy
            mDirectDistributionServices.Credentials = CredentialProvider.GetCredentials(CType(Thread.CurrentPrincipal.Identity, WIC.Security.IUser))
        End If

        Return mDirectDistributionServices
    End Function

    ''' <summary>
    ''' Built once like the others, but ends with its Timeout forced to -1.
    ''' </summary>
    Public Shared Function DataSyncServices() As DataSyncServices.DataSyncServices
        Dim lSessionSettings As SessionSettings
        lSessionSettings = New SessionSettings()
        lSessionSettings = SessionSettings.Load()

        If mDataSyncServices Is Nothing Then
            mDataSyncServices = New DataSyncServices.DataSyncServices()
            mDataSyncServices.Url = System.IO.Path.Combine(lSessionSettings.WicServicesURL, System.IO.Path.GetFileName(mDataSyncServices.Url))
            mDataSyncServices.PreAuthenticate = True
            mDataSyncServices.Timeout = ServiceInstance.Timeout
            mDataSyncServices.Proxy = ServiceInstance.Proxy
            mDataSyncServices.Credentials = CredentialProvider.GetCredentials(CType(Thread.CurrentPrincipal.Identity, WIC.Security.IUser))
            ' Sets Timeout to -1 again after the shared value is applied, so this client stays at
            ' -1 even if ServiceInstance.Timeout is changed to return something else.
            mDataSyncServices.Timeout = -1
        End If

        Return mDataSyncServices
    End Function

    ''' <summary>
    ''' Same construction as DataSyncServices, including the final Timeout override.
    ''' </summary>
    Public Shared Function DataSyncServicesMIMETO() As DataSyncServicesMIMETO.DataSyncServicesMIMETO
        Dim lSessionSettings As SessionSettings
        lSessionSettings = New SessionSettings()
        lSessionSettings = SessionSettings.Load()

        If mDataSyncServicesMIMETO Is Nothing Then
            mDataSyncServicesMIMETO = New DataSyncServicesMIMETO.DataSyncServicesMIMETO()
            mDataSyncServicesMIMETO.Url = System.IO.Path.Combine(lSessionSettings.WicServicesURL, System.IO.Path.GetFileName(mDataSyncServicesMIMETO.Url))
            mDataSyncServicesMIMETO.PreAuthenticate = True
            mDataSyncServicesMIMETO.Timeout = ServiceInstance.Timeout
            mDataSyncServicesMIMETO.Proxy = ServiceInstance.Proxy
            mDataSyncServicesMIMETO.Credentials = CredentialProvider.GetCredentials(CType(Thread.CurrentPrincipal.Identity, WIC.Security.IUser))
            mDataSyncServicesMIMETO.Timeout = -1
        End If

        Return mDataSyncServicesMIMETO
    End Function


    ''' <summary>
    ''' Same pattern: settings are read on every call and applied only on first creation.
    ''' </summary>
    Public Shared Function VendorServices() As VendorServices.VendorServices
        Dim lSessionSettings As SessionSettings
        lSessionSettings = New SessionSettings()
        lSessionSettings = SessionSettings.Load()

        If mVendorServices Is Nothing Then
            mVendorServices = New VendorServices.VendorServices()
            mVendorServices.Url = System.IO.Path.Combine(lSessionSettings.WicServicesURL, System.IO.Path.GetFileName(mVendorServices.Url))
            mVendorServices.PreAuthenticate = True
            mVendorServices.Timeout = ServiceInstance.Timeout
            mVendorServices.Proxy = ServiceInstance.Proxy
            mVendorServices.Credentials = CredentialProvider.GetCredentials(CType(Thread.CurrentPrincipal.Identity, WIC.Security.IUser))
        End If

        Return mVendorServices
    End Function

    ''' <summary>
    ''' Returns the single SystemService client, built on the first call from the settings loaded
    ''' then.
    ''' </summary>
    Public Shared Function SystemServices() As SystemServices.SystemService
        Dim lSessionSettings As SessionSettings
        lSessionSettings = New SessionSettings()
        lSessionSettings = SessionSettings.Load()

        If mSystemServices Is Nothing Then
            mSystemServices = New SystemServices.SystemService()
            mSystemServices.Url = System.IO.Path.Combine(lSessionSettings.WicServicesURL, System.IO.Path.GetFileName(mSystemServices.Url))
            mSystemServices.PreAuthenticate = True
            mSystemServices.Timeout = ServiceInstance.Timeout
            mSystemServices.Proxy = ServiceInstance.Proxy
            mSystemServices.Credentials = CredentialProvider.GetCredentials(CType(Thread.CurrentPrincipal.Identity, WIC.Security.IUser))
        End If

        Return mSystemServices
    End Function

    ''' <summary>
    ''' Same pattern. The Url is derived from the generated client's own default Url, so the service
    ''' file name comes from that class, not from settings.
    ''' </summary>
    Public Shared Function ParticipantServices() As ParticipantServices.ParticipantServices
        Dim lSessionSettings As SessionSettings
        lSessionSettings = New SessionSettings()
        lSessionSettings = SessionSettings.Load()

        If mParticipantServices Is Nothing Then
            mParticipantServices = New ParticipantServices.ParticipantServices()
            mParticipantServices.Url = System.IO.Path.Combine(lSessionSettings.WicServicesURL, System.IO.Path.GetFileName(mParticipantServices.Url))
            mParticipantServices.PreAuthenticate = True
            mParticipantServices.Timeout = ServiceInstance.Timeout
            mParticipantServices.Proxy = ServiceInstance.Proxy
            mParticipantServices.Credentials = CredentialProvider.GetCredentials(CType(Thread.CurrentPrincipal.Identity, WIC.Security.IUser))
        End If

        Return mParticipantServices
    End Function

    ''' <summary>
    ''' If this client is first built before the user's principal is in place, it is built with
    ''' credentials from whatever principal is current then.
    ''' </summary>
    Public Shared Function SecurityServices() As SecurityServices.SecurityServices
        Dim lSessionSettings As SessionSettings
        lSessionSettings = New SessionSettings()
        lSessionSettings = SessionSettings.Load()

        If mSecurityServices Is Nothing Then
            mSecurityServices = New SecurityServices.SecurityServices()
            mSecurityServices.Url = System.IO.Path.Combine(lSessionSettings.WicServicesURL, System.IO.Path.GetFileName(mSecurityServices.Url))
            mSecurityServices.PreAuthenticate = True
            mSecurityServices.Timeout = ServiceInstance.Timeout
            mSecurityServices.Proxy = ServiceInstance.Proxy
            mSecurityServices.Credentials = CredentialProvider.GetCredentials(CType(Thread.CurrentPrincipal.Identity, WIC.Security.IUser))
        End If

        Return mSecurityServices
    End Function

    ''' <summary>
    ''' Same pattern, building a FoodInstrumentService client once and returning it thereafter.
    ''' </summary>
    Public Shared Function FoodInstrumentServices() As FoodInstrumentServices.FoodInstrumentService
        Dim lSessionSettings As SessionSettings
        lSessionSettings = New SessionSettings()
        lSessionSettings = SessionSettings.Load()

        If mFoodInstrumentServices Is Nothing Then
            mFoodInstrumentServices = New FoodInstrumentServices.FoodInstrumentService()
            mFoodInstrumentServices.Url = System.IO.Path.Combine(lSessionSettings.WicServicesURL, System.IO.Path.GetFileName(mFoodInstrumentServices.Url))
            mFoodInstrumentServices.PreAuthenticate = True
            mFoodInstrumentServices.Timeout = ServiceInstance.Timeout
            mFoodInstrumentServices.Proxy = ServiceInstance.Proxy
            mFoodInstrumentServices.Credentials = CredentialProvider.GetCredentials(CType(Thread.CurrentPrincipal.Identity, WIC.Security.IUser))
        End If

        Return mFoodInstrumentServices
    End Function

    ''' <summary>
    ''' Settings are loaded only on the first call, as in BreastfeedingServices.
    ''' </summary>
    Public Shared Function VendorAlertService() As VendorAlertService.VendorAlertService
        If mVendorAlertService Is Nothing Then
            Dim lSessionSettings As SessionSettings
            lSessionSettings = New SessionSettings()
            lSessionSettings = SessionSettings.Load()

            mVendorAlertService = New VendorAlertService.VendorAlertService()
            With mVendorAlertService
                ' Inside the With block, .Url on the right is evaluated before the assignment, so
                ' GetFileName still sees the client's constructed default Url.
                .Url = System.IO.Path.Combine(lSessionSettings.WicServicesURL, System.IO.Path.GetFileName(.Url))
                .PreAuthenticate = True
                .Timeout = ServiceInstance.Timeout
                .Proxy = ServiceInstance.Proxy
                .Credentials = CredentialProvider.GetCredentials(CType(Thread.CurrentPrincipal.Identity, WIC.Security.IUser))
            End With
        End If

        Return mVendorAlertService
    End Function

    ''' <summary>
    ''' Always returns -1. Nothing in the Try block can throw, so the Catch and Finally never alter
    ''' the result.
    ''' </summary>
    Public Shared Function Timeout() As Integer
        Dim lSessionSettings As SessionSettings

        Try
            Return -1

        Catch ex As System.Exception
        Finally
            lSessionSettings = Nothing
        End Try
    End Function

    ' Sets WebProxy for Vendor ServerURL if ever it crashes because of HTTP Server Denial in response to Automated HTTP messages
    Public Shared Function Proxy() As System.Net.WebProxy
        ' Loads settings on each call. It is called once per client build, so every client built
        ' later sees the current proxy setting, while existing clients keep theirs.
        Dim lSessionSettings As SessionSettings
        Dim ReturnProxy As System.Net.WebProxy = Nothing

        Try
            ' If WebServerProxy is Nothing, the .Length check throws NullReferenceException. The
            ' empty Catch swallows it and the method returns Nothing, as it does for an empty
            ' setting.
            lSessionSettings = SessionSettings.Load()
            'Adds Proxy Server if used & Adds Proxy Server if situation warrants
            If lSessionSettings.WebServerProxy.Length > 0 Then
                ' A value that is not a valid absolute URI makes New Uri throw UriFormatException.
                ' That is caught in the same way, so a malformed setting yields Nothing rather
                ' than an error.
                ReturnProxy = New System.Net.WebProxy(New Uri(lSessionSettings.WebServerProxy)) 'Grabs Proxy Setting from settings.xml
                ' With BypassProxyOnLocal False, requests to local addresses are also sent through
                ' the proxy.
                ReturnProxy.BypassProxyOnLocal = False
            Else
                'do nothing
            End If

        Catch ex As System.Exception
        Finally
            lSessionSettings = Nothing
        End Try

        lSessionSettings = Nothing

        'Return Proxy Setting
        Return ReturnProxy
    End Function

    'Cycles through all webservices after renewing user credentials, so that they can be used
    'happen on the Login screen as well as the credentials don't exist at that time.
    Public Shared Sub ResetSecurityCredentials()
        ' Fetches credentials once and assigns that same object to every client already built.
        ' Clients still Nothing are skipped because their accessors call CredentialProvider
        ' themselves on creation.
        Try
            Dim creds As System.Net.ICredentials
            creds = CredentialProvider.GetCredentials(CType(Thread.CurrentPrincipal.Identity, WIC.Security.IUser))

            If Not mVendorServices Is Nothing Then
                mVendorServices.Credentials = creds
            End If
            If Not mSystemServices Is Nothing Then
                mSystemServices.Credentials = creds
            End If
            If Not mSecurityServices Is Nothing Then
                mSecurityServices.Credentials = creds
            End If
            If Not mFoodInstrumentServices Is Nothing Then
                mFoodInstrumentServices.Credentials = creds
            End If
            If Not mBreastfeedingServices Is Nothing Then
                mBreastfeedingServices.Credentials = creds
            End If
            ' This check always passes, because mNonWicServices is set at type initialization and
            ' each NonWicServices call replaces it with a new object, never Nothing.
            If Not mNonWicServices Is Nothing Then
                mNonWicServices.Credentials = creds
            End If
            If Not mBatchProcessService Is Nothing Then
                mBatchProcessService.Credentials = creds
            End If
            If Not mCalendarServices Is Nothing Then
                mCalendarServices.Credentials = creds
            End If
            If Not mCaseLoadServices Is Nothing Then
                mCaseLoadServices.Credentials = creds
            End If
            If Not mDataSyncServices Is Nothing Then
                mDataSyncServices.Credentials = creds
            End If
            If Not mDataSyncServicesMIMETO Is Nothing Then
                mDataSyncServicesMIMETO.Credentials = creds
            End If
            If Not mDirectDistributionServices Is Nothing Then
                mDirectDistributionServices.Credentials = creds
            End If
            If Not mFinancialServices Is Nothing Then
                mFinancialServices.Credentials = creds
            End If
            If Not mInventoryServices Is Nothing Then
                mInventoryServices.Credentials = creds
            End If
            If Not mParticipantServices Is Nothing Then
                mParticipantServices.Credentials = creds
            End If
            If Not mVendorAlertService Is Nothing Then
                mVendorAlertService.Credentials = creds
            End If
        Catch eX As Exception
            ' Credentials are obtained before any assignment, so if GetCredentials or the identity
            ' cast fails, no client has been changed; the exception is passed on to the caller.
            Throw eX
        End Try
    End Sub
End Class
