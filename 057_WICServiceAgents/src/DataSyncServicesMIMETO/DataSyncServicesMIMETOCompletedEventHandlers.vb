' Declares the callback signatures the DataSyncServicesMIMETO proxy raises when its background
' calls finish. Eight of the thirty-five delegates take the plain
' System.ComponentModel.AsyncCompletedEventArgs because their calls return nothing. The rest take
' a call-specific args type that carries a result. A subscriber's method must match the delegate's
' parameters, and sender is the object raising the event.
Option Strict Off
Option Explicit On

' The delegate types of the proxy's asynchronous calls (one per XxxCompleted event).
Namespace DataSyncServicesMIMETO

    ''' <summary>
    ''' Paired with the ByMachineName delegate below. Each has its own args type, so a handler reads
    ''' the result through the type of the event it subscribed to.
    ''' </summary>
    Public Delegate Sub CheckoutGetLastByMACAddressCompletedEventHandler(ByVal sender As Object, ByVal e As CheckoutGetLastByMACAddressCompletedEventArgs)
    Public Delegate Sub CheckoutGetLastByMachineNameCompletedEventHandler(ByVal sender As Object, ByVal e As CheckoutGetLastByMachineNameCompletedEventArgs)
    Public Delegate Sub CheckoutMachineListCompletedEventHandler(ByVal sender As Object, ByVal e As CheckoutMachineListCompletedEventArgs)
    Public Delegate Sub DataSyncForceCheckInCompletedEventHandler(ByVal sender As Object, ByVal e As DataSyncForceCheckInCompletedEventArgs)
    ''' <summary>
    ''' Shares its simple name with a delegate in the DataSyncServices namespace, but the two are
    ''' different types. Refer to it with the DataSyncServicesMIMETO qualifier where both namespaces
    ''' are imported.
    ''' </summary>
    Public Delegate Sub GetAllDSHistoryCompletedEventHandler(ByVal sender As Object, ByVal e As GetAllDSHistoryCompletedEventArgs)
    Public Delegate Sub GetDBInfoCompletedEventHandler(ByVal sender As Object, ByVal e As GetDBInfoCompletedEventArgs)
    Public Delegate Sub GetOverallMetricsCompletedEventHandler(ByVal sender As Object, ByVal e As GetOverallMetricsCompletedEventArgs)
    ''' <summary>
    ''' Likewise distinct from DataSyncServices.IsConnectedCompletedEventHandler and its args,
    ''' despite the identical name.
    ''' </summary>
    Public Delegate Sub IsConnectedCompletedEventHandler(ByVal sender As Object, ByVal e As IsConnectedCompletedEventArgs)
    ''' <summary>
    ''' A delete with no return value. The handler gets only e.Error, e.Cancelled and e.UserState,
    ''' and success means e.Error is Nothing and e.Cancelled is False.
    ''' </summary>
    Public Delegate Sub MIMETO_ClinicDownloadSettingsDeleteByMIMETOClinicIDCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    Public Delegate Sub MIMETO_ClinicDownloadSettingsGetAllCompletedEventHandler(ByVal sender As Object, ByVal e As MIMETO_ClinicDownloadSettingsGetAllCompletedEventArgs)
    ''' <summary>
    ''' Update calls here, like this one and the two MIMETO_Clinics updates, carry no result back.
    ''' </summary>
    Public Delegate Sub MIMETO_ClinicDownloadSettingsUpdateCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    Public Delegate Sub MIMETO_ClinicsAndDownloadSettingsGetAllUserViewCompletedEventHandler(ByVal sender As Object, ByVal e As MIMETO_ClinicsAndDownloadSettingsGetAllUserViewCompletedEventArgs)
    Public Delegate Sub MIMETO_ClinicsDeleteCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    Public Delegate Sub MIMETO_ClinicsGetAllByAgencyIDServiceSiteIDCompletedEventHandler(ByVal sender As Object, ByVal e As MIMETO_ClinicsGetAllByAgencyIDServiceSiteIDCompletedEventArgs)
    Public Delegate Sub MIMETO_ClinicsGetAllCompletedEventHandler(ByVal sender As Object, ByVal e As MIMETO_ClinicsGetAllCompletedEventArgs)
    Public Delegate Sub MIMETO_ClinicsGetGeneralListCompletedEventHandler(ByVal sender As Object, ByVal e As MIMETO_ClinicsGetGeneralListCompletedEventArgs)
    Public Delegate Sub MIMETO_ClinicsLoadByIDCompletedEventHandler(ByVal sender As Object, ByVal e As MIMETO_ClinicsLoadByIDCompletedEventArgs)
    Public Delegate Sub MIMETO_ClinicsUpdateCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    Public Delegate Sub MIMETO_ClinicsUpdateSingleCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    ''' <summary>
    ''' Its answer arrives through its own typed args class. Aready is spelled this way in both the
    ''' delegate and the args type, and code must match it.
    ''' </summary>
    Public Delegate Sub MIMETO_DownloadSettingsCheckDescriptionAreadyInDatabaseCompletedEventHandler(ByVal sender As Object, ByVal e As MIMETO_DownloadSettingsCheckDescriptionAreadyInDatabaseCompletedEventArgs)
    Public Delegate Sub MIMETO_DownloadSettingsCheckIDCanBeDeletedCompletedEventHandler(ByVal sender As Object, ByVal e As MIMETO_DownloadSettingsCheckIDCanBeDeletedCompletedEventArgs)
    Public Delegate Sub MIMETO_DownloadSettingsDeleteCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    Public Delegate Sub MIMETO_DownloadSettingsGetAllCompletedEventHandler(ByVal sender As Object, ByVal e As MIMETO_DownloadSettingsGetAllCompletedEventArgs)
    Public Delegate Sub MIMETO_DownloadSettingsLoadByIDCompletedEventHandler(ByVal sender As Object, ByVal e As MIMETO_DownloadSettingsLoadByIDCompletedEventArgs)
    ''' <summary>
    ''' The save returns a result, unlike the settings delete two lines above.
    ''' </summary>
    Public Delegate Sub MIMETO_DownloadSettingsSaveCompletedEventHandler(ByVal sender As Object, ByVal e As MIMETO_DownloadSettingsSaveCompletedEventArgs)
    Public Delegate Sub MIMETO_MachineRegistrationGetCompletedEventHandler(ByVal sender As Object, ByVal e As MIMETO_MachineRegistrationGetCompletedEventArgs)
    Public Delegate Sub MIMETO_MachineRegistrationSetApprovedCompletedEventHandler(ByVal sender As Object, ByVal e As MIMETO_MachineRegistrationSetApprovedCompletedEventArgs)
    ''' <summary>
    ''' Two of the three skeleton deletes return nothing. The SelectedAndSkeletonClinicID delete
    ''' below is the one that has a typed args class.
    ''' </summary>
    Public Delegate Sub MIMETO_SkeletonsForSelectedClinicDeleteByAgencyIDCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    Public Delegate Sub MIMETO_SkeletonsForSelectedClinicDeleteByClinicIDCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    ''' <summary>
    ''' Its handler can read a result from the delete, unlike its two neighbours above.
    ''' </summary>
    Public Delegate Sub MIMETO_SkeletonsForSelectedClinicDeleteBySelectedAndSkeletonClinicIDCompletedEventHandler(ByVal sender As Object, ByVal e As MIMETO_SkeletonsForSelectedClinicDeleteBySelectedAndSkeletonClinicIDCompletedEventArgs)
    Public Delegate Sub MIMETO_SkeletonsForSelectedClinicGetBySelectedClinicIDCompletedEventHandler(ByVal sender As Object, ByVal e As MIMETO_SkeletonsForSelectedClinicGetBySelectedClinicIDCompletedEventArgs)
    Public Delegate Sub MIMETO_SkeletonsForSelectedClinicInsertCompletedEventHandler(ByVal sender As Object, ByVal e As MIMETO_SkeletonsForSelectedClinicInsertCompletedEventArgs)
    Public Delegate Sub ProcessMIMETOPreloadTableDataUpdatesCompletedEventHandler(ByVal sender As Object, ByVal e As ProcessMIMETOPreloadTableDataUpdatesCompletedEventArgs)
    ''' <summary>
    ''' rptMIMETO002 and rptMIMETO003 each have their own args type, and handlers read each report's
    ''' result through the matching type.
    ''' </summary>
    Public Delegate Sub rptMIMETO002CompletedEventHandler(ByVal sender As Object, ByVal e As rptMIMETO002CompletedEventArgs)
    Public Delegate Sub rptMIMETO003CompletedEventHandler(ByVal sender As Object, ByVal e As rptMIMETO003CompletedEventArgs)

End Namespace
