' Calls a remote SOAP web service for operations named for organizations, medical clinics and
' medical providers: list lookups, single-record fetches, in-use checks and saves. Each operation
' comes in as many as three forms that send the same request. The first is a blocking method whose
' attributes describe the SOAP message. The second is a Begin/End pair built on IAsyncResult. The
' third is a pair of event-based Async overloads whose replies come back through a private
' completion handler that raises a Completed event. Every form passes its arguments to the base
' protocol class as an object array in parameter order, and reads the reply's return value from
' element 0 of the result array.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ParticipantServices
    
    Partial Public Class ParticipantServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' The attribute supplies the SOAP action, the request and response namespaces, literal use
        ''' and wrapped parameter style. The base class finds it by looking up this method by the
        ''' name string it is given. The Begin and Async variants below pass that same string, so
        ''' they depend on this attribute too. CompressionSoapExtensionAttribute is applied to each
        ''' synchronous method here in the same way.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetMedicalHomeListItems", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetMedicalHomeListItems() As String
            ' Invoke blocks until the reply arrives and throws on a SOAP fault or transport error.
            ' New Object(-1) {} has upper bound -1, so it holds zero elements, which matches this
            ' parameterless method. The name string must match this method's name exactly, or the
            ' base class cannot find the SOAP metadata.
            Dim results() As Object = Me.Invoke("GetMedicalHomeListItems", New Object(-1) {})
            ' Element 0 of the reply array holds the return value. If the reply carries no value,
            ' CType turns Nothing into a Nothing string rather than failing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the same request without blocking the caller. The callback fires when the reply
        ''' arrives, and asyncState comes back through the returned IAsyncResult. Each call should
        ''' be paired with EndGetMedicalHomeListItems to collect the result.
        ''' </summary>
        Public Function BeginGetMedicalHomeListItems(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetMedicalHomeListItems", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetMedicalHomeListItems(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits if the call is still running and rethrows any fault raised during
            ' it. Errors from a Begin call therefore surface here, not in the callback itself.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState, so the call carries no token and cannot be told apart from
        ''' others in the Completed handler.
        ''' </summary>
        Public Overloads Sub GetMedicalHomeListItemsAsync()
            Me.GetMedicalHomeListItemsAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' In this event-based form, the base class posts completion back to the synchronization
        ''' context that was current when the call started. A handler of
        ''' GetMedicalHomeListItemsCompleted can therefore run on a UI thread when the call was
        ''' started there. A non-Nothing userState tags the pending call for CancelAsync, and the
        ''' base class rejects a userState already in use by another pending call.
        ''' </summary>
        Public Overloads Sub GetMedicalHomeListItemsAsync(ByVal userState As Object)
            ' The completion delegate is built only on the first Async call and reused afterwards,
            ' so later calls skip rebuilding it.
            If (Me.GetMedicalHomeListItemsOperationCompleted Is Nothing) Then
                Me.GetMedicalHomeListItemsOperationCompleted = AddressOf Me.OnGetMedicalHomeListItemsOperationCompleted
            End If
            Me.InvokeAsync("GetMedicalHomeListItems", New Object(-1) {}, Me.GetMedicalHomeListItemsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the base class's generic completion arguments into the operation-specific event
        ''' args. Exceptions and cancellation travel inside those args instead of being thrown here.
        ''' </summary>
        Private Sub OnGetMedicalHomeListItemsOperationCompleted(ByVal arg As Object)
            ' GetMedicalHomeListItemsCompletedEvent is the backing field VB creates for the event.
            ' When no handler is attached, it is Nothing and the reply is dropped without raising
            ' anything.
            If (Not (Me.GetMedicalHomeListItemsCompletedEvent) Is Nothing) Then
                ' The argument is the InvokeCompletedEventArgs the base class built for this call,
                ' which is the type the cast expects.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results carries the reply array, Error any exception from the call, Cancelled
                ' whether CancelAsync stopped it, and UserState the token given to the Async
                ' overload.
                RaiseEvent GetMedicalHomeListItemsCompleted(Me, New GetMedicalHomeListItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same SOAP shape as above, but the request body now carries one Boolean element for
        ''' Active.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetAllOrganizations", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetAllOrganizations(ByVal Active As Boolean) As String
            ' The serializer maps array positions onto the method's parameters, so the array order
            ' must follow the signature. Here the array holds a single Boolean.
            Dim results() As Object = Me.Invoke("GetAllOrganizations", New Object() {Active})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Sends the identical request to GetAllOrganizations. Only the callback and asyncState are
        ''' added for the non-blocking path.
        ''' </summary>
        Public Function BeginGetAllOrganizations(ByVal Active As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAllOrganizations", New Object() {Active}, callback, asyncState)
        End Function
        
        Public Function EndGetAllOrganizations(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any fault from the pending call. A completed call returns element 0 as a
            ' string.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing userState, so concurrent untagged calls can only be told apart
        ''' by their results.
        ''' </summary>
        Public Overloads Sub GetAllOrganizationsAsync(ByVal Active As Boolean)
            Me.GetAllOrganizationsAsync(Active, Nothing)
        End Sub
        
        ''' <summary>
        ''' Builds the shared completion delegate on the first use, then queues the request with
        ''' Active as its only argument.
        ''' </summary>
        Public Overloads Sub GetAllOrganizationsAsync(ByVal Active As Boolean, ByVal userState As Object)
            If (Me.GetAllOrganizationsOperationCompleted Is Nothing) Then
                Me.GetAllOrganizationsOperationCompleted = AddressOf Me.OnGetAllOrganizationsOperationCompleted
            End If
            Me.InvokeAsync("GetAllOrganizations", New Object() {Active}, Me.GetAllOrganizationsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetAllOrganizationsCompleted only when a handler is attached; otherwise the reply
        ''' is discarded.
        ''' </summary>
        Private Sub OnGetAllOrganizationsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAllOrganizationsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAllOrganizationsCompleted(Me, New GetAllOrganizationsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This operation takes two parameters, so the request body carries AgencyID first and
        ''' Active second, in that order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetMedicalClinics", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetMedicalClinics(ByVal AgencyID As String, ByVal Active As Boolean) As String
            ' Example: GetMedicalClinics("12", True) builds the array {"12", True}. The string
            ' found in results(0) is returned unchanged.
            Dim results() As Object = Me.Invoke("GetMedicalClinics", New Object() {AgencyID, Active})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Sends the same two-element array as the blocking call, so both paths stay in step if the
        ''' signature changes.
        ''' </summary>
        Public Function BeginGetMedicalClinics(ByVal AgencyID As String, ByVal Active As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetMedicalClinics", New Object() {AgencyID, Active}, callback, asyncState)
        End Function
        
        Public Function EndGetMedicalClinics(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetMedicalClinicsAsync(ByVal AgencyID As String, ByVal Active As Boolean)
            Me.GetMedicalClinicsAsync(AgencyID, Active, Nothing)
        End Sub
        
        ''' <summary>
        ''' Each operation owns its own completion delegate field and its own event, so a pending
        ''' GetMedicalClinics call only ever raises GetMedicalClinicsCompleted.
        ''' </summary>
        Public Overloads Sub GetMedicalClinicsAsync(ByVal AgencyID As String, ByVal Active As Boolean, ByVal userState As Object)
            If (Me.GetMedicalClinicsOperationCompleted Is Nothing) Then
                Me.GetMedicalClinicsOperationCompleted = AddressOf Me.OnGetMedicalClinicsOperationCompleted
            End If
            Me.InvokeAsync("GetMedicalClinics", New Object() {AgencyID, Active}, Me.GetMedicalClinicsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetMedicalClinicsOperationCompleted(ByVal arg As Object)
            ' If no handler is attached, the reply is dropped. Callers must subscribe before
            ' calling GetMedicalClinicsAsync if they need the result.
            If (Not (Me.GetMedicalClinicsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetMedicalClinicsCompleted(Me, New GetMedicalClinicsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Has the same argument shape as GetMedicalClinics. Only the action and operation name
        ''' differ, so both strings must name this method.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetMedicalProviders", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetMedicalProviders(ByVal AgencyID As String, ByVal Active As Boolean) As String
            ' The name passed to Invoke selects which method's attributes build the request. A
            ' mismatch here would make the base class look up the wrong operation or fail to find
            ' one.
            Dim results() As Object = Me.Invoke("GetMedicalProviders", New Object() {AgencyID, Active})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetMedicalProviders(ByVal AgencyID As String, ByVal Active As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetMedicalProviders", New Object() {AgencyID, Active}, callback, asyncState)
        End Function
        
        Public Function EndGetMedicalProviders(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetMedicalProvidersAsync(ByVal AgencyID As String, ByVal Active As Boolean)
            Me.GetMedicalProvidersAsync(AgencyID, Active, Nothing)
        End Sub
        
        ''' <summary>
        ''' Queues the request with AgencyID and Active in signature order, and reuses the
        ''' completion delegate after the first call.
        ''' </summary>
        Public Overloads Sub GetMedicalProvidersAsync(ByVal AgencyID As String, ByVal Active As Boolean, ByVal userState As Object)
            If (Me.GetMedicalProvidersOperationCompleted Is Nothing) Then
                Me.GetMedicalProvidersOperationCompleted = AddressOf Me.OnGetMedicalProvidersOperationCompleted
            End If
            Me.InvokeAsync("GetMedicalProviders", New Object() {AgencyID, Active}, Me.GetMedicalProvidersOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetMedicalProvidersOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetMedicalProvidersCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetMedicalProvidersCompleted(Me, New GetMedicalProvidersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes one Integer id. It is boxed into the object array and serialized as a single
        ''' element of the request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetMedicalClinic", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetMedicalClinic(ByVal MedicalClinicId As Integer) As String
            ' Example: GetMedicalClinic(7) sends the array {7} and returns whatever string the
            ' reply holds in element 0.
            Dim results() As Object = Me.Invoke("GetMedicalClinic", New Object() {MedicalClinicId})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetMedicalClinic(ByVal MedicalClinicId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetMedicalClinic", New Object() {MedicalClinicId}, callback, asyncState)
        End Function
        
        Public Function EndGetMedicalClinic(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetMedicalClinicAsync(ByVal MedicalClinicId As Integer)
            Me.GetMedicalClinicAsync(MedicalClinicId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Follows the same lazy-delegate pattern. The Integer id is the only argument placed in
        ''' the queued request.
        ''' </summary>
        Public Overloads Sub GetMedicalClinicAsync(ByVal MedicalClinicId As Integer, ByVal userState As Object)
            If (Me.GetMedicalClinicOperationCompleted Is Nothing) Then
                Me.GetMedicalClinicOperationCompleted = AddressOf Me.OnGetMedicalClinicOperationCompleted
            End If
            Me.InvokeAsync("GetMedicalClinic", New Object() {MedicalClinicId}, Me.GetMedicalClinicOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetMedicalClinicOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetMedicalClinicCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetMedicalClinicCompleted(Me, New GetMedicalClinicCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Mirrors GetMedicalClinic, with a provider id as its single Integer argument.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetMedicalProvider", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetMedicalProvider(ByVal MedicalProviderId As Integer) As String
            ' Sends the array {MedicalProviderId} and blocks until the reply or a fault arrives.
            Dim results() As Object = Me.Invoke("GetMedicalProvider", New Object() {MedicalProviderId})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetMedicalProvider(ByVal MedicalProviderId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetMedicalProvider", New Object() {MedicalProviderId}, callback, asyncState)
        End Function
        
        Public Function EndGetMedicalProvider(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetMedicalProviderAsync(ByVal MedicalProviderId As Integer)
            Me.GetMedicalProviderAsync(MedicalProviderId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the provider fetch without blocking. The reply is delivered through
        ''' GetMedicalProviderCompleted.
        ''' </summary>
        Public Overloads Sub GetMedicalProviderAsync(ByVal MedicalProviderId As Integer, ByVal userState As Object)
            If (Me.GetMedicalProviderOperationCompleted Is Nothing) Then
                Me.GetMedicalProviderOperationCompleted = AddressOf Me.OnGetMedicalProviderOperationCompleted
            End If
            Me.InvokeAsync("GetMedicalProvider", New Object() {MedicalProviderId}, Me.GetMedicalProviderOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetMedicalProviderOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetMedicalProviderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetMedicalProviderCompleted(Me, New GetMedicalProviderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns a Boolean instead of a string. The SOAP metadata is otherwise shaped like the
        ''' other single-id calls.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/IsMedicalClinicInUse", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function IsMedicalClinicInUse(ByVal MedicalClinicId As Integer) As Boolean
            Dim results() As Object = Me.Invoke("IsMedicalClinicInUse", New Object() {MedicalClinicId})
            ' CType turns a Nothing reply value into False. A reply carrying True yields True,
            ' while an absent value reads as not in use.
            Return CType(results(0),Boolean)
        End Function
        
        Public Function BeginIsMedicalClinicInUse(ByVal MedicalClinicId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("IsMedicalClinicInUse", New Object() {MedicalClinicId}, callback, asyncState)
        End Function
        
        Public Function EndIsMedicalClinicInUse(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Applies the same conversion as the blocking form, so a missing value also yields
            ' False on the Begin/End path.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub IsMedicalClinicInUseAsync(ByVal MedicalClinicId As Integer)
            Me.IsMedicalClinicInUseAsync(MedicalClinicId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Queues the in-use check. The Boolean result reaches handlers through
        ''' IsMedicalClinicInUseCompleted.
        ''' </summary>
        Public Overloads Sub IsMedicalClinicInUseAsync(ByVal MedicalClinicId As Integer, ByVal userState As Object)
            If (Me.IsMedicalClinicInUseOperationCompleted Is Nothing) Then
                Me.IsMedicalClinicInUseOperationCompleted = AddressOf Me.OnIsMedicalClinicInUseOperationCompleted
            End If
            Me.InvokeAsync("IsMedicalClinicInUse", New Object() {MedicalClinicId}, Me.IsMedicalClinicInUseOperationCompleted, userState)
        End Sub
        
        Private Sub OnIsMedicalClinicInUseOperationCompleted(ByVal arg As Object)
            If (Not (Me.IsMedicalClinicInUseCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent IsMedicalClinicInUseCompleted(Me, New IsMedicalClinicInUseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The action string is split with &amp; across two lines, and the pieces join into one
        ''' constant at compile time. An edit must keep the joined text intact.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/DoesLocalUseCaptionHaveAnswersReco" & _
            "rded", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function DoesLocalUseCaptionHaveAnswersRecorded(ByVal LocalUseCaption As String) As Boolean
            ' The name passed here is not split and must still equal the method's full name for
            ' the base class to find the attribute above.
            Dim results() As Object = Me.Invoke("DoesLocalUseCaptionHaveAnswersRecorded", New Object() {LocalUseCaption})
            ' A Nothing reply value becomes False here, just as in the other Boolean operations.
            Return CType(results(0),Boolean)
        End Function
        
        Public Function BeginDoesLocalUseCaptionHaveAnswersRecorded(ByVal LocalUseCaption As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DoesLocalUseCaptionHaveAnswersRecorded", New Object() {LocalUseCaption}, callback, asyncState)
        End Function
        
        Public Function EndDoesLocalUseCaptionHaveAnswersRecorded(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub DoesLocalUseCaptionHaveAnswersRecordedAsync(ByVal LocalUseCaption As String)
            Me.DoesLocalUseCaptionHaveAnswersRecordedAsync(LocalUseCaption, Nothing)
        End Sub
        
        ''' <summary>
        ''' Queues the check with the caption string as the single argument. The result arrives
        ''' through DoesLocalUseCaptionHaveAnswersRecordedCompleted.
        ''' </summary>
        Public Overloads Sub DoesLocalUseCaptionHaveAnswersRecordedAsync(ByVal LocalUseCaption As String, ByVal userState As Object)
            If (Me.DoesLocalUseCaptionHaveAnswersRecordedOperationCompleted Is Nothing) Then
                Me.DoesLocalUseCaptionHaveAnswersRecordedOperationCompleted = AddressOf Me.OnDoesLocalUseCaptionHaveAnswersRecordedOperationCompleted
            End If
            Me.InvokeAsync("DoesLocalUseCaptionHaveAnswersRecorded", New Object() {LocalUseCaption}, Me.DoesLocalUseCaptionHaveAnswersRecordedOperationCompleted, userState)
        End Sub
        
        Private Sub OnDoesLocalUseCaptionHaveAnswersRecordedOperationCompleted(ByVal arg As Object)
            If (Not (Me.DoesLocalUseCaptionHaveAnswersRecordedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DoesLocalUseCaptionHaveAnswersRecordedCompleted(Me, New DoesLocalUseCaptionHaveAnswersRecordedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Boolean check for a provider id, with the same metadata layout as IsMedicalClinicInUse.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/IsMedicalProviderInUse", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function IsMedicalProviderInUse(ByVal MedicalProviderId As Integer) As Boolean
            Dim results() As Object = Me.Invoke("IsMedicalProviderInUse", New Object() {MedicalProviderId})
            ' As with the clinic check, a reply without a value converts to False.
            Return CType(results(0),Boolean)
        End Function
        
        Public Function BeginIsMedicalProviderInUse(ByVal MedicalProviderId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("IsMedicalProviderInUse", New Object() {MedicalProviderId}, callback, asyncState)
        End Function
        
        Public Function EndIsMedicalProviderInUse(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub IsMedicalProviderInUseAsync(ByVal MedicalProviderId As Integer)
            Me.IsMedicalProviderInUseAsync(MedicalProviderId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Reuses the lazily built delegate and queues the provider in-use check with a single
        ''' Integer argument.
        ''' </summary>
        Public Overloads Sub IsMedicalProviderInUseAsync(ByVal MedicalProviderId As Integer, ByVal userState As Object)
            If (Me.IsMedicalProviderInUseOperationCompleted Is Nothing) Then
                Me.IsMedicalProviderInUseOperationCompleted = AddressOf Me.OnIsMedicalProviderInUseOperationCompleted
            End If
            Me.InvokeAsync("IsMedicalProviderInUse", New Object() {MedicalProviderId}, Me.IsMedicalProviderInUseOperationCompleted, userState)
        End Sub
        
        Private Sub OnIsMedicalProviderInUseOperationCompleted(ByVal arg As Object)
            If (Not (Me.IsMedicalProviderInUseCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent IsMedicalProviderInUseCompleted(Me, New IsMedicalProviderInUseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' A save call that sends one string payload and returns the service's string reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveOrganization", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveOrganization(ByVal organizationXml As String) As String
            ' The payload is passed through unchanged as the only array element. Any content
            ' checks happen on the service side, not here.
            Dim results() As Object = Me.Invoke("SaveOrganization", New Object() {organizationXml})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginSaveOrganization(ByVal organizationXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveOrganization", New Object() {organizationXml}, callback, asyncState)
        End Function
        
        Public Function EndSaveOrganization(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveOrganizationAsync(ByVal organizationXml As String)
            Me.SaveOrganizationAsync(organizationXml, Nothing)
        End Sub
        
        ''' <summary>
        ''' Queues the save. Faults appear in the Completed event args' Error rather than being
        ''' thrown to the caller.
        ''' </summary>
        Public Overloads Sub SaveOrganizationAsync(ByVal organizationXml As String, ByVal userState As Object)
            If (Me.SaveOrganizationOperationCompleted Is Nothing) Then
                Me.SaveOrganizationOperationCompleted = AddressOf Me.OnSaveOrganizationOperationCompleted
            End If
            Me.InvokeAsync("SaveOrganization", New Object() {organizationXml}, Me.SaveOrganizationOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveOrganizationOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveOrganizationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveOrganizationCompleted(Me, New SaveOrganizationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same shape as SaveOrganization, with the clinic payload string as its single argument.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveMedicalClinic", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveMedicalClinic(ByVal MedicalClinicXml As String) As String
            ' Blocks until the save reply arrives and returns element 0 as a string.
            Dim results() As Object = Me.Invoke("SaveMedicalClinic", New Object() {MedicalClinicXml})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginSaveMedicalClinic(ByVal MedicalClinicXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveMedicalClinic", New Object() {MedicalClinicXml}, callback, asyncState)
        End Function
        
        Public Function EndSaveMedicalClinic(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveMedicalClinicAsync(ByVal MedicalClinicXml As String)
            Me.SaveMedicalClinicAsync(MedicalClinicXml, Nothing)
        End Sub
        
        ''' <summary>
        ''' Builds the completion delegate on the first call, using the same pattern as the other
        ''' Async overloads.
        ''' </summary>
        Public Overloads Sub SaveMedicalClinicAsync(ByVal MedicalClinicXml As String, ByVal userState As Object)
            If (Me.SaveMedicalClinicOperationCompleted Is Nothing) Then
                Me.SaveMedicalClinicOperationCompleted = AddressOf Me.OnSaveMedicalClinicOperationCompleted
            End If
            ' Queues the save with the payload as the only element, tagged with the caller's
            ' userState.
            Me.InvokeAsync("SaveMedicalClinic", New Object() {MedicalClinicXml}, Me.SaveMedicalClinicOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
