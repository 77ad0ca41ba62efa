''' <summary>
''' Lazily creates and caches one web-service proxy per service, kept for the whole process in
''' shared fields. Each accessor builds its proxy only on its first call. It replaces the host and
''' folders of the proxy's built-in URL with the session's WicServicesURL and keeps only the file
''' name. It also turns on pre-authentication. The security and batch-process proxies take
''' credentials from the current thread principal's identity, read once at creation. The
''' system-service proxy reuses the batch-process proxy's credentials, so its first call also
''' creates that proxy. Later changes to the session settings or the thread principal never reach an
''' already-created proxy.
''' </summary>
Public Class ServicesInstance

    Private Shared mSystemServices As WIC.ServiceAgents.SystemServices.SystemService
    Private Shared mBatchProcessService As WIC.ServiceAgents.BatchProcessService.BatchProcessService
    Private Shared mSecurityServices As WIC.ServiceAgents.SecurityServices.SecurityServices

    Public Shared Function SystemServices() As WIC.ServiceAgents.SystemServices.SystemService

        If mSystemServices Is Nothing Then
            Dim settings As New WIC.Common.SessionSettings
            settings = WIC.Common.SessionSettings.Load()

            mSystemServices = New WIC.ServiceAgents.SystemServices.SystemService()
            mSystemServices.Url = System.IO.Path.Combine(settings.WicServicesURL, System.IO.Path.GetFileName(mSystemServices.Url))
            mSystemServices.PreAuthenticate = True
            mSystemServices.Credentials = BatchProcessService().Credentials
        End If

        Return mSystemServices

    End Function


    Public Shared Function BatchProcessService() As WIC.ServiceAgents.BatchProcessService.BatchProcessService

        If mBatchProcessService Is Nothing Then
            Dim settings As New WIC.Common.SessionSettings
            settings = WIC.Common.SessionSettings.Load()

            mBatchProcessService = New WIC.ServiceAgents.BatchProcessService.BatchProcessService()
            mBatchProcessService.Url = System.IO.Path.Combine(settings.WicServicesURL, System.IO.Path.GetFileName(mBatchProcessService.Url))
            mBatchProcessService.PreAuthenticate = True
            mBatchProcessService.Credentials = WIC.Security.CredentialProvider.GetCredentials(CType(System.Threading.Thread.CurrentPrincipal.Identity, WIC.Security.IUser))
        End If

        Return mBatchProcessService

    End Function

    Public Shared Function SecurityServices() As WIC.ServiceAgents.SecurityServices.SecurityServices

        If mSecurityServices Is Nothing Then
            Dim settings As New WIC.Common.SessionSettings
            settings = WIC.Common.SessionSettings.Load()

            mSecurityServices = New WIC.ServiceAgents.SecurityServices.SecurityServices()
            mSecurityServices.Url = System.IO.Path.Combine(settings.WicServicesURL, System.IO.Path.GetFileName(mSecurityServices.Url))
            mSecurityServices.PreAuthenticate = True
            mSecurityServices.Credentials = WIC.Security.CredentialProvider.GetCredentials(CType(System.Threading.Thread.CurrentPrincipal.Identity, WIC.Security.IUser))
        End If

        Return mSecurityServices

    End Function
End Class
