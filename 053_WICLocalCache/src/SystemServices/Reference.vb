' A SOAP client for a remote system service, covering staff, agencies, reference data, reports,
' contacts, addresses, surveys and logs. The constructor points the client at a default local
' endpoint and, when that endpoint counts as local, turns on the caller's default credentials. The
' shadowed Url and UseDefaultCredentials properties share one flag. If credentials were turned on
' automatically and never set by the caller, moving the client to a non-local address turns them
' off again. One SendOrPostCallback field per remote operation, paired with a matching Completed
' event, carries asynchronous completion.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace SystemServices
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="SystemServiceSoap", [Namespace]:="http://localhost/Wic.Services/SystemService")>  _
    Partial Public Class SystemService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each of these fields holds the SendOrPostCallback for one remote operation's
        ''' asynchronous completion. A SynchronizationContext uses this delegate type to run the
        ''' completion on the caller's context. The fields hold no request data and are not touched
        ''' by the Url or credential logic below.
        ''' </summary>
        Private GetClinicStaffMembersOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetUserProfileOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveOutreachAgencyOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteOutreachAgencyOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetOutreachAgenciesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetLocalRefDataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetLocalRefDataTableOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetSprocDataSetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetTablesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetTableFieldsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetReportDataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetReportDefinitionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetOnlyZipCodesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' County, city and zip lookups, like the other operations, each keep their own callback.
        ''' Completions of different operations therefore never share a delegate.
        ''' </summary>
        Private GetAllCountyCityByZipOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetReferenceDictionaryItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetReferenceDictionaryCategoriesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAgencyInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveCountyCityByZipOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveReferenceDictionaryItemOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveReferenceDictionaryItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveAgencyOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteCountyCityByZipOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteReferenceDictionaryItemOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteAgencyOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveLegalMunicipalityOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveLocalMunicipalityOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetCountyInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteCountyOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveCountyOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAgencyOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveServiceSiteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveEventLogItemOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteLegalMunicipalityOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteLocalMunicipalityOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAllClinicsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteServiceSiteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetProcessControlInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' GetServiceSitesByCheckedOut, GetServiceSites, GetServiceSite and GetServiceSitesForUser
        ''' are separate operations, each with its own callback and completion event, even though
        ''' their names overlap.
        ''' </summary>
        Private GetServiceSitesByCheckedOutOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetServiceSitesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetServiceSiteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetEventLogItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveSurveyQuestionaireOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetQuestionaireSummaryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetQuestionaireCommentsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetStateProfileOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetServiceSitesForUserOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RecordStaffActivityOperationCompleted As System.Threading.SendOrPostCallback
        
        Private IsClinicsUsedByAnotherUserOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveHighRiskVolumeScoreOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAllHighRiskVolumeScoresOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteHighRiskVolumeScoreOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AreClinicsOnlineOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetSurveyQuestionsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetCurrentSurveyIdOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveSurveyResponseOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveSurveyRespondentOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetGranteeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveGranteeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetExceptionLogsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ClearExceptionLogsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAllGranteeClinicsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteGranteeClinicsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AddGranteeClinicsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveExceptionLogOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetContactOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetContactCrossRefOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetContactCrossRefsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetContactsByNameOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveContactOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAddressOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAddressCrossRefOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAddressCrossRefsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveAddressOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveAddressesAndContactsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAddressesAndContactsDataSetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAddressesAndContactsDataSetByContactTypeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetCurrentCommunicationTemplatesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetCommunicationDataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveCommunicationDataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetVendorContactDataByCrossRefIDOperationCompleted As System.Threading.SendOrPostCallback
        
        Private LookupAddressOperationCompleted As System.Threading.SendOrPostCallback
        
        Private LookupContactsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetSharedAddressesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveAddressRecordOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveAddressCrossRefRecordOperationCompleted As System.Threading.SendOrPostCallback
        
        Private LogoffUsersOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetUpdateManifestOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetMaxRequestLengthOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetDatabaseVersionTableOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This is the last per-operation callback. The next field is the only shared state the
        ''' property setters below read and write.
        ''' </summary>
        Private IsClinicOnlineOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The flag is False only when the constructor found a local address and turned on default
        ''' credentials by itself. It becomes True once the caller assigns UseDefaultCredentials
        ''' through this class, or at construction when the address is not local. While it is False,
        ''' the Url setter may undo the automatic credential choice.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            ' The base constructor runs first, so the base Url and UseDefaultCredentials exist
            ' before this class's own setters touch them.
            MyBase.New
            ' The assignment goes through the shadowed Url setter below. At this point the flag
            ' still holds the Boolean default False.
            Me.Url = "http://localhost/Wic.Services/SystemService.asmx"
            ' Default credentials are chosen automatically only for an address that
            ' IsLocalFileSystemWebService reports as local.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This goes through the shadowed UseDefaultCredentials setter, which also sets the
                ' flag to True as a side effect.
                Me.UseDefaultCredentials = true
                ' This must come after the assignment above. That setter just set the flag to
                ' True, and resetting it here marks the choice as automatic. If the order were
                ' swapped, the flag would stay True and a later move to a remote Url would keep
                ' the credentials on.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-local default address, the flag is set to True at once. The Url setter
                ' will then never change UseDefaultCredentials for this instance.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows hides the base property only when it is called through this class's type. Code
        ''' holding the object as a SoapHttpClientProtocol sets the base Url directly and skips the
        ''' credential check.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold: the current address is local, credentials were
                ' chosen automatically, and the new address is not local. For example, a client
                ' built on the local default has UseDefaultCredentials True and the flag False.
                ' Setting Url to a non-local address turns credentials off, but setting it to
                ' another local address leaves them on.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writing to MyBase rather than Me skips the shadowed setter. The flag
                    ' therefore stays False and this change still counts as automatic.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The new address is stored only after the check. The check must compare the old
                ' base Url with the incoming value, and storing first would make it test the new
                ' address twice.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' This property is also shadowed. Only assignments made through this class's type count as
        ''' the caller's explicit choice.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' The value passes straight to the base property, so reading it back through
                ' either type returns the same setting.
                MyBase.UseDefaultCredentials = value
                ' Any assignment, even one that repeats the current value, locks the setting.
                ' After this, the Url setter never turns default credentials off.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event GetClinicStaffMembersCompleted As GetClinicStaffMembersCompletedEventHandler
        
        '''<remarks/>
        Public Event GetUserProfileCompleted As GetUserProfileCompletedEventHandler
        
        '''<remarks/>
        Public Event SaveOutreachAgencyCompleted As SaveOutreachAgencyCompletedEventHandler
        
        '''<remarks/>
        Public Event DeleteOutreachAgencyCompleted As DeleteOutreachAgencyCompletedEventHandler
        
        '''<remarks/>
        Public Event GetOutreachAgenciesCompleted As GetOutreachAgenciesCompletedEventHandler
        
        '''<remarks/>
        Public Event GetLocalRefDataCompleted As GetLocalRefDataCompletedEventHandler
        
        '''<remarks/>
        Public Event GetLocalRefDataTableCompleted As GetLocalRefDataTableCompletedEventHandler
        
        '''<remarks/>
        Public Event GetSprocDataSetCompleted As GetSprocDataSetCompletedEventHandler
        
        '''<remarks/>
        Public Event GetTablesCompleted As GetTablesCompletedEventHandler
        
        '''<remarks/>
        Public Event GetTableFieldsCompleted As GetTableFieldsCompletedEventHandler
        
        '''<remarks/>
        Public Event GetReportDataCompleted As GetReportDataCompletedEventHandler
        
        '''<remarks/>
        Public Event GetReportDefinitionCompleted As GetReportDefinitionCompletedEventHandler
        
        '''<remarks/>
        Public Event GetOnlyZipCodesCompleted As GetOnlyZipCodesCompletedEventHandler
        
        '''<remarks/>
        Public Event GetAllCountyCityByZipCompleted As GetAllCountyCityByZipCompletedEventHandler
        
        '''<remarks/>
        Public Event GetReferenceDictionaryItemsCompleted As GetReferenceDictionaryItemsCompletedEventHandler
        
        '''<remarks/>
        Public Event GetReferenceDictionaryCategoriesCompleted As GetReferenceDictionaryCategoriesCompletedEventHandler
        
        '''<remarks/>
        Public Event GetAgencyInfoCompleted As GetAgencyInfoCompletedEventHandler
        
        '''<remarks/>
        Public Event SaveCountyCityByZipCompleted As SaveCountyCityByZipCompletedEventHandler
        
        '''<remarks/>
        Public Event SaveReferenceDictionaryItemCompleted As SaveReferenceDictionaryItemCompletedEventHandler
        
        '''<remarks/>
        Public Event SaveReferenceDictionaryItemsCompleted As SaveReferenceDictionaryItemsCompletedEventHandler
        
        '''<remarks/>
        Public Event SaveAgencyCompleted As SaveAgencyCompletedEventHandler
        
        '''<remarks/>
        Public Event DeleteCountyCityByZipCompleted As DeleteCountyCityByZipCompletedEventHandler
    End Class
    
End Namespace
