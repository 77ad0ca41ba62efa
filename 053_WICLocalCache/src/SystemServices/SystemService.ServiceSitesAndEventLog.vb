' A client-side SOAP proxy for a system web service that saves and deletes service sites, saves
' and reads event log items, deletes legal and local municipalities, lists clinics, fetches
' process control info and saves survey answers; every operation sends zero, one or two strings
' and returns one string. Each operation can be called three ways: a blocking call through Invoke,
' a Begin/End pair built on BeginInvoke and EndInvoke, and an ...Async method that later raises a
' matching Completed event. All three routes pass the same operation name string to the base
' protocol, which uses it to find the wire settings for the call, so that name must stay the same
' across the whole set. The Async route creates one completion delegate per operation the first
' time it is needed, keeps it on the instance and reuses it. Its handler builds typed event
' arguments only when the event has subscribers.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace SystemServices
    
    Partial Public Class SystemService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each Completed event is raised by its On...OperationCompleted handler once an ...Async
        ''' call finishes. InvokeAsync posts that handler through the synchronization context
        ''' captured when the call started, so a subscriber that started the call on a UI thread is
        ''' called back on that thread.
        ''' </summary>
        Public Event SaveServiceSiteCompleted As SaveServiceSiteCompletedEventHandler
        
        ''' <summary>
        ''' Because these are declared as events, Visual Basic creates a hidden backing field named
        ''' with an Event suffix, here SaveEventLogItemCompletedEvent. The completion handlers test
        ''' that field for Nothing.
        ''' </summary>
        Public Event SaveEventLogItemCompleted As SaveEventLogItemCompletedEventHandler
        
        Public Event DeleteLegalMunicipalityCompleted As DeleteLegalMunicipalityCompletedEventHandler
        
        Public Event DeleteLocalMunicipalityCompleted As DeleteLocalMunicipalityCompletedEventHandler
        
        ''' <summary>
        ''' GetAllClinicsCompleted and GetProcessControlInfoCompleted pair with operations that take
        ''' no arguments, so their Async methods only carry an optional userState.
        ''' </summary>
        Public Event GetAllClinicsCompleted As GetAllClinicsCompletedEventHandler
        
        Public Event DeleteServiceSiteCompleted As DeleteServiceSiteCompletedEventHandler
        
        Public Event GetProcessControlInfoCompleted As GetProcessControlInfoCompletedEventHandler
        
        Public Event GetServiceSitesByCheckedOutCompleted As GetServiceSitesByCheckedOutCompletedEventHandler
        
        Public Event GetServiceSitesCompleted As GetServiceSitesCompletedEventHandler
        
        Public Event GetServiceSiteCompleted As GetServiceSiteCompletedEventHandler
        
        Public Event GetEventLogItemsCompleted As GetEventLogItemsCompletedEventHandler
        
        ''' <summary>
        ''' Starts the SaveServiceSite call without blocking. The returned IAsyncResult must be
        ''' passed to EndSaveServiceSite to get the reply. The callback, if any, runs on whatever
        ''' thread completes the request rather than on the caller's context.
        ''' </summary>
        Public Function BeginSaveServiceSite(ByVal serviceSite As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The string names the web method whose SoapDocumentMethod settings shape the request,
            ' and the argument array must follow that method's parameter order.
            Return Me.BeginInvoke("SaveServiceSite", New Object() {serviceSite}, callback, asyncState)
        End Function
        
        Public Function EndSaveServiceSite(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits until the reply has arrived and rethrows any SOAP or transport
            ' exception from the call, so failures surface here rather than in the Begin method.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The service's return value is the first element of the results array; CType passes a
            ' Nothing result through as Nothing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passing Nothing as userState means a second call made through this overload while the
        ''' first is still pending is rejected by the base protocol, which needs a distinct state
        ''' object for each outstanding call.
        ''' </summary>
        Public Overloads Sub SaveServiceSiteAsync(ByVal serviceSite As String)
            Me.SaveServiceSiteAsync(serviceSite, Nothing)
        End Sub
        
        Public Overloads Sub SaveServiceSiteAsync(ByVal serviceSite As String, ByVal userState As Object)
            ' The delegate is built on the first call only and cached in the instance field, so
            ' later calls on the same proxy reuse one delegate instead of allocating a new one.
            If (Me.SaveServiceSiteOperationCompleted Is Nothing) Then
                Me.SaveServiceSiteOperationCompleted = AddressOf Me.OnSaveServiceSiteOperationCompleted
            End If
            ' userState comes back unchanged in the Completed event arguments, which lets a caller
            ' with several pending calls match each reply to its request.
            Me.InvokeAsync("SaveServiceSite", New Object() {serviceSite}, Me.SaveServiceSiteOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The base protocol calls this through the cached delegate, passing an
        ''' InvokeCompletedEventArgs as arg; the conversion below relies on that.
        ''' </summary>
        Private Sub OnSaveServiceSiteOperationCompleted(ByVal arg As Object)
            ' Testing the backing field skips building event arguments when nobody has subscribed,
            ' because the reply would be dropped in that case anyway.
            If (Not (Me.SaveServiceSiteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied across as they stand; when
                ' Error is set or Cancelled is True, Results may hold no usable value.
                RaiseEvent SaveServiceSiteCompleted(Me, New SaveServiceSiteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Invoke, BeginInvoke and InvokeAsync all read this attribute when given the name
        ''' SaveEventLogItem. It fixes the SOAP action, the request and response wrapper namespaces,
        ''' and document/literal wrapped encoding. Every synchronous method in this file also
        ''' carries CompressionSoapExtension.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/SystemService/SaveEventLogItem", RequestNamespace:="http://localhost/Wic.Services/SystemService", ResponseNamespace:="http://localhost/Wic.Services/SystemService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function SaveEventLogItem(ByVal eventLogItem As String) As String
            ' Blocks the calling thread until the reply or a failure arrives. A SOAP fault or
            ' transport error is thrown straight to the caller.
            Dim results() As Object = Me.Invoke("SaveEventLogItem", New Object() {eventLogItem})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The asyncState object is handed back on the IAsyncResult; it is not sent to the service.
        ''' </summary>
        Public Function BeginSaveEventLogItem(ByVal eventLogItem As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveEventLogItem", New Object() {eventLogItem}, callback, asyncState)
        End Function
        
        Public Function EndSaveEventLogItem(ByVal asyncResult As System.IAsyncResult) As String
            ' Call this exactly once, with the IAsyncResult from BeginSaveEventLogItem. Passing
            ' one from another operation's Begin method would read a result shaped for a different
            ' call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveEventLogItemAsync(ByVal eventLogItem As String)
            Me.SaveEventLogItemAsync(eventLogItem, Nothing)
        End Sub
        
        ''' <summary>
        ''' Uses the same lazily cached delegate pattern as SaveServiceSiteAsync, with its own
        ''' field, so the handlers of different operations never share a delegate.
        ''' </summary>
        Public Overloads Sub SaveEventLogItemAsync(ByVal eventLogItem As String, ByVal userState As Object)
            If (Me.SaveEventLogItemOperationCompleted Is Nothing) Then
                Me.SaveEventLogItemOperationCompleted = AddressOf Me.OnSaveEventLogItemOperationCompleted
            End If
            Me.InvokeAsync("SaveEventLogItem", New Object() {eventLogItem}, Me.SaveEventLogItemOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveEventLogItemOperationCompleted(ByVal arg As Object)
            ' With no subscriber, a completed SaveEventLogItemAsync call leaves no trace,
            ' including any error it hit.
            If (Not (Me.SaveEventLogItemCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveEventLogItemCompleted(Me, New SaveEventLogItemCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/SystemService/DeleteLegalMunicipality", RequestNamespace:="http://localhost/Wic.Services/SystemService", ResponseNamespace:="http://localhost/Wic.Services/SystemService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function DeleteLegalMunicipality(ByVal legalMunicipalityXml As String) As String
            ' The single string argument is sent as the only child of the wrapped request element;
            ' the service's reply string is returned unchanged.
            Dim results() As Object = Me.Invoke("DeleteLegalMunicipality", New Object() {legalMunicipalityXml})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginDeleteLegalMunicipality(ByVal legalMunicipalityXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Pairs with EndDeleteLegalMunicipality; the IAsyncResult returned here is the only
            ' way to collect the reply or the error.
            Return Me.BeginInvoke("DeleteLegalMunicipality", New Object() {legalMunicipalityXml}, callback, asyncState)
        End Function
        
        Public Function EndDeleteLegalMunicipality(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub DeleteLegalMunicipalityAsync(ByVal legalMunicipalityXml As String)
            Me.DeleteLegalMunicipalityAsync(legalMunicipalityXml, Nothing)
        End Sub
        
        Public Overloads Sub DeleteLegalMunicipalityAsync(ByVal legalMunicipalityXml As String, ByVal userState As Object)
            ' A userState equal to one already pending on this instance is rejected by the base
            ' protocol, so callers that overlap deletes must pass a distinct userState to each.
            If (Me.DeleteLegalMunicipalityOperationCompleted Is Nothing) Then
                Me.DeleteLegalMunicipalityOperationCompleted = AddressOf Me.OnDeleteLegalMunicipalityOperationCompleted
            End If
            Me.InvokeAsync("DeleteLegalMunicipality", New Object() {legalMunicipalityXml}, Me.DeleteLegalMunicipalityOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteLegalMunicipalityOperationCompleted(ByVal arg As Object)
            ' Runs on the context captured by InvokeAsync, so subscribers can touch UI objects
            ' only if the call was started on the UI thread.
            If (Not (Me.DeleteLegalMunicipalityCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeleteLegalMunicipalityCompleted(Me, New DeleteLegalMunicipalityCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/SystemService/DeleteLocalMunicipality", RequestNamespace:="http://localhost/Wic.Services/SystemService", ResponseNamespace:="http://localhost/Wic.Services/SystemService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function DeleteLocalMunicipality(ByVal localMunicipalityXml As String) As String
            ' Same shape as DeleteLegalMunicipality, but it names a separate web method, so the
            ' string must match this method's own name.
            Dim results() As Object = Me.Invoke("DeleteLocalMunicipality", New Object() {localMunicipalityXml})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginDeleteLocalMunicipality(ByVal localMunicipalityXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DeleteLocalMunicipality", New Object() {localMunicipalityXml}, callback, asyncState)
        End Function
        
        Public Function EndDeleteLocalMunicipality(ByVal asyncResult As System.IAsyncResult) As String
            ' Exceptions raised during the call are rethrown here, not when the Begin method
            ' returned.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub DeleteLocalMunicipalityAsync(ByVal localMunicipalityXml As String)
            Me.DeleteLocalMunicipalityAsync(localMunicipalityXml, Nothing)
        End Sub
        
        Public Overloads Sub DeleteLocalMunicipalityAsync(ByVal localMunicipalityXml As String, ByVal userState As Object)
            If (Me.DeleteLocalMunicipalityOperationCompleted Is Nothing) Then
                ' The handler is stored once per proxy instance, so separate proxy instances do
                ' not share completion state.
                Me.DeleteLocalMunicipalityOperationCompleted = AddressOf Me.OnDeleteLocalMunicipalityOperationCompleted
            End If
            Me.InvokeAsync("DeleteLocalMunicipality", New Object() {localMunicipalityXml}, Me.DeleteLocalMunicipalityOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteLocalMunicipalityOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteLocalMunicipalityCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeleteLocalMunicipalityCompleted(Me, New DeleteLocalMunicipalityCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/SystemService/GetAllClinics", RequestNamespace:="http://localhost/Wic.Services/SystemService", ResponseNamespace:="http://localhost/Wic.Services/SystemService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function GetAllClinics() As String
            ' New Object(-1) {} is an empty array with upper bound -1, which matches a web method
            ' that takes no parameters.
            Dim results() As Object = Me.Invoke("GetAllClinics", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetAllClinics(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The empty argument array must stay empty; adding elements would no longer match the
            ' method's parameter list.
            Return Me.BeginInvoke("GetAllClinics", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetAllClinics(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetAllClinicsAsync()
            ' This overload supplies Nothing as userState, so only one such GetAllClinicsAsync
            ' call may be pending on the instance at a time.
            Me.GetAllClinicsAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetAllClinicsAsync(ByVal userState As Object)
            If (Me.GetAllClinicsOperationCompleted Is Nothing) Then
                Me.GetAllClinicsOperationCompleted = AddressOf Me.OnGetAllClinicsOperationCompleted
            End If
            Me.InvokeAsync("GetAllClinics", New Object(-1) {}, Me.GetAllClinicsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAllClinicsOperationCompleted(ByVal arg As Object)
            ' When this check fails, the reply is discarded silently, including any error it
            ' carries.
            If (Not (Me.GetAllClinicsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAllClinicsCompleted(Me, New GetAllClinicsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/SystemService/DeleteServiceSite", RequestNamespace:="http://localhost/Wic.Services/SystemService", ResponseNamespace:="http://localhost/Wic.Services/SystemService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function DeleteServiceSite(ByVal serviceSite As String) As String
            ' Sends the string as the service's serviceSite argument and returns the service's
            ' reply string.
            Dim results() As Object = Me.Invoke("DeleteServiceSite", New Object() {serviceSite})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginDeleteServiceSite(ByVal serviceSite As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DeleteServiceSite", New Object() {serviceSite}, callback, asyncState)
        End Function
        
        Public Function EndDeleteServiceSite(ByVal asyncResult As System.IAsyncResult) As String
            ' Must receive the IAsyncResult from BeginDeleteServiceSite; EndInvoke rethrows any
            ' failure from that call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub DeleteServiceSiteAsync(ByVal serviceSite As String)
            Me.DeleteServiceSiteAsync(serviceSite, Nothing)
        End Sub
        
        Public Overloads Sub DeleteServiceSiteAsync(ByVal serviceSite As String, ByVal userState As Object)
            ' The cached delegate for this operation lives in DeleteServiceSiteOperationCompleted,
            ' separate from the one for SaveServiceSite.
            If (Me.DeleteServiceSiteOperationCompleted Is Nothing) Then
                Me.DeleteServiceSiteOperationCompleted = AddressOf Me.OnDeleteServiceSiteOperationCompleted
            End If
            Me.InvokeAsync("DeleteServiceSite", New Object() {serviceSite}, Me.DeleteServiceSiteOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteServiceSiteOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteServiceSiteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeleteServiceSiteCompleted(Me, New DeleteServiceSiteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/SystemService/GetProcessControlInfo", RequestNamespace:="http://localhost/Wic.Services/SystemService", ResponseNamespace:="http://localhost/Wic.Services/SystemService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function GetProcessControlInfo() As String
            ' Takes no arguments, so the empty array is sent and the single reply string is the
            ' whole result.
            Dim results() As Object = Me.Invoke("GetProcessControlInfo", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetProcessControlInfo(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetProcessControlInfo", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetProcessControlInfo(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetProcessControlInfoAsync()
            Me.GetProcessControlInfoAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetProcessControlInfoAsync(ByVal userState As Object)
            ' On the first call the cached delegate is still Nothing, so it is created here and
            ' reused from then on.
            If (Me.GetProcessControlInfoOperationCompleted Is Nothing) Then
                Me.GetProcessControlInfoOperationCompleted = AddressOf Me.OnGetProcessControlInfoOperationCompleted
            End If
            Me.InvokeAsync("GetProcessControlInfo", New Object(-1) {}, Me.GetProcessControlInfoOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetProcessControlInfoOperationCompleted(ByVal arg As Object)
            ' Event arguments are built only when GetProcessControlInfoCompleted has at least one
            ' subscriber.
            If (Not (Me.GetProcessControlInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetProcessControlInfoCompleted(Me, New GetProcessControlInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/SystemService/GetServiceSitesByCheckedOut", RequestNamespace:="http://localhost/Wic.Services/SystemService", ResponseNamespace:="http://localhost/Wic.Services/SystemService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function GetServiceSitesByCheckedOut(ByVal CheckedOut As String) As String
            ' The CheckedOut value is passed through unchanged as the service's only argument; the
            ' proxy applies no parsing or validation.
            Dim results() As Object = Me.Invoke("GetServiceSitesByCheckedOut", New Object() {CheckedOut})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetServiceSitesByCheckedOut(ByVal CheckedOut As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Pass the IAsyncResult returned here to EndGetServiceSitesByCheckedOut exactly once.
            Return Me.BeginInvoke("GetServiceSitesByCheckedOut", New Object() {CheckedOut}, callback, asyncState)
        End Function
        
        Public Function EndGetServiceSitesByCheckedOut(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetServiceSitesByCheckedOutAsync(ByVal CheckedOut As String)
            Me.GetServiceSitesByCheckedOutAsync(CheckedOut, Nothing)
        End Sub
        
        Public Overloads Sub GetServiceSitesByCheckedOutAsync(ByVal CheckedOut As String, ByVal userState As Object)
            ' The lazily created delegate keeps the same handler for every
            ' GetServiceSitesByCheckedOutAsync call on this instance.
            If (Me.GetServiceSitesByCheckedOutOperationCompleted Is Nothing) Then
                Me.GetServiceSitesByCheckedOutOperationCompleted = AddressOf Me.OnGetServiceSitesByCheckedOutOperationCompleted
            End If
            Me.InvokeAsync("GetServiceSitesByCheckedOut", New Object() {CheckedOut}, Me.GetServiceSitesByCheckedOutOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetServiceSitesByCheckedOutOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetServiceSitesByCheckedOutCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetServiceSitesByCheckedOutCompleted(Me, New GetServiceSitesByCheckedOutCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/SystemService/GetServiceSites", RequestNamespace:="http://localhost/Wic.Services/SystemService", ResponseNamespace:="http://localhost/Wic.Services/SystemService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function GetServiceSites(ByVal agencyId As String) As String
            ' agencyId is sent as given, and the reply string comes back as the first element of
            ' the results array.
            Dim results() As Object = Me.Invoke("GetServiceSites", New Object() {agencyId})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetServiceSites(ByVal agencyId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetServiceSites", New Object() {agencyId}, callback, asyncState)
        End Function
        
        Public Function EndGetServiceSites(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetServiceSitesAsync(ByVal agencyId As String)
            Me.GetServiceSitesAsync(agencyId, Nothing)
        End Sub
        
        Public Overloads Sub GetServiceSitesAsync(ByVal agencyId As String, ByVal userState As Object)
            ' userState, when given, must differ from the userState of any call still pending on
            ' this proxy, or the base protocol refuses the new call.
            If (Me.GetServiceSitesOperationCompleted Is Nothing) Then
                Me.GetServiceSitesOperationCompleted = AddressOf Me.OnGetServiceSitesOperationCompleted
            End If
            Me.InvokeAsync("GetServiceSites", New Object() {agencyId}, Me.GetServiceSitesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetServiceSitesOperationCompleted(ByVal arg As Object)
            ' Skipping this branch leaves the reply unread; the base protocol has already finished
            ' the call.
            If (Not (Me.GetServiceSitesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetServiceSitesCompleted(Me, New GetServiceSitesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/SystemService/GetServiceSite", RequestNamespace:="http://localhost/Wic.Services/SystemService", ResponseNamespace:="http://localhost/Wic.Services/SystemService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function GetServiceSite(ByVal agencyId As String, ByVal servicesiteId As String) As String
            ' The array order, agencyId first and then servicesiteId, must match the parameter
            ' order of the web method, because wrapped parameters are written in that order.
            Dim results() As Object = Me.Invoke("GetServiceSite", New Object() {agencyId, servicesiteId})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetServiceSite(ByVal agencyId As String, ByVal servicesiteId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Both identifiers travel in the same order as in GetServiceSite; asyncState only
            ' comes back on the IAsyncResult.
            Return Me.BeginInvoke("GetServiceSite", New Object() {agencyId, servicesiteId}, callback, asyncState)
        End Function
        
        Public Function EndGetServiceSite(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetServiceSiteAsync(ByVal agencyId As String, ByVal servicesiteId As String)
            ' Forwards both identifiers with a Nothing userState, so only one such
            ' GetServiceSiteAsync call may be pending at a time.
            Me.GetServiceSiteAsync(agencyId, servicesiteId, Nothing)
        End Sub
        
        Public Overloads Sub GetServiceSiteAsync(ByVal agencyId As String, ByVal servicesiteId As String, ByVal userState As Object)
            If (Me.GetServiceSiteOperationCompleted Is Nothing) Then
                Me.GetServiceSiteOperationCompleted = AddressOf Me.OnGetServiceSiteOperationCompleted
            End If
            ' The two-element array is built fresh on every call, so changing the caller's strings
            ' afterwards does not affect a call already in progress.
            Me.InvokeAsync("GetServiceSite", New Object() {agencyId, servicesiteId}, Me.GetServiceSiteOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetServiceSiteOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetServiceSiteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetServiceSiteCompleted(Me, New GetServiceSiteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/SystemService/GetEventLogItems", RequestNamespace:="http://localhost/Wic.Services/SystemService", ResponseNamespace:="http://localhost/Wic.Services/SystemService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function GetEventLogItems(ByVal agencyId As String) As String
            ' agencyId is sent unchanged, and the result string is returned as the service
            ' produced it.
            Dim results() As Object = Me.Invoke("GetEventLogItems", New Object() {agencyId})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetEventLogItems(ByVal agencyId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetEventLogItems", New Object() {agencyId}, callback, asyncState)
        End Function
        
        Public Function EndGetEventLogItems(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetEventLogItemsAsync(ByVal agencyId As String)
            Me.GetEventLogItemsAsync(agencyId, Nothing)
        End Sub
        
        Public Overloads Sub GetEventLogItemsAsync(ByVal agencyId As String, ByVal userState As Object)
            ' Same lazy delegate caching as the other Async methods, in the
            ' GetEventLogItemsOperationCompleted field.
            If (Me.GetEventLogItemsOperationCompleted Is Nothing) Then
                Me.GetEventLogItemsOperationCompleted = AddressOf Me.OnGetEventLogItemsOperationCompleted
            End If
            Me.InvokeAsync("GetEventLogItems", New Object() {agencyId}, Me.GetEventLogItemsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetEventLogItemsOperationCompleted(ByVal arg As Object)
            ' Only subscribers of GetEventLogItemsCompleted see the result or any error from
            ' GetEventLogItemsAsync.
            If (Not (Me.GetEventLogItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetEventLogItemsCompleted(Me, New GetEventLogItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The SOAP action and wrapper names use the spelling SaveSurveyQuestionaire, and the
        ''' service must expose that same spelling, so it cannot be corrected on the client side
        ''' alone.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/SystemService/SaveSurveyQuestionaire", RequestNamespace:="http://localhost/Wic.Services/SystemService", ResponseNamespace:="http://localhost/Wic.Services/SystemService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function SaveSurveyQuestionaire(ByVal surveyRespondent As String, ByVal surveyResponses As String) As String
            ' surveyRespondent comes before surveyResponses in the argument array, matching the
            ' order of the method's parameters.
            Dim results() As Object = Me.Invoke("SaveSurveyQuestionaire", New Object() {surveyRespondent, surveyResponses})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginSaveSurveyQuestionaire(ByVal surveyRespondent As String, ByVal surveyResponses As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Collect the reply by passing the returned IAsyncResult to EndSaveSurveyQuestionaire.
            Return Me.BeginInvoke("SaveSurveyQuestionaire", New Object() {surveyRespondent, surveyResponses}, callback, asyncState)
        End Function
        
        Public Function EndSaveSurveyQuestionaire(ByVal asyncResult As System.IAsyncResult) As String
            ' Any failure from the survey save is rethrown here, and the reply string is the first
            ' element of the results array.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveSurveyQuestionaireAsync(ByVal surveyRespondent As String, ByVal surveyResponses As String)
            ' Forwards both strings with a Nothing userState, so a second overlapping call through
            ' this overload is rejected by the base protocol.
            Me.SaveSurveyQuestionaireAsync(surveyRespondent, surveyResponses, Nothing)
        End Sub
        
    End Class
    
End Namespace
