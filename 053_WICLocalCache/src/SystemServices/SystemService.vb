' Calls the remote SystemService SOAP operations from the client side. Each operation is offered
' three ways: as a blocking call, as a Begin/End pair on the IAsyncResult pattern, and as an
' event-based Async call whose reply arrives through a Completed event. All three forms pass the
' same ordered argument array to the SoapHttpClientProtocol base class, which sends it as a
' wrapped document-literal request in the SystemService namespace and returns the reply's values
' as an object array. Every operation here takes strings or a Date and returns one string, so each
' call reads element 0 of that array. The event-based path uses a per-operation completion
' delegate created on first use and a private handler that turns the base class's
' InvokeCompletedEventArgs into the operation's own event arguments.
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
        
        '''<remarks/>
        Public Event SaveAddressCompleted As SaveAddressCompletedEventHandler
        
        '''<remarks/>
        Public Event SaveAddressesAndContactsCompleted As SaveAddressesAndContactsCompletedEventHandler
        
        '''<remarks/>
        Public Event GetAddressesAndContactsDataSetCompleted As GetAddressesAndContactsDataSetCompletedEventHandler
        
        '''<remarks/>
        Public Event GetAddressesAndContactsDataSetByContactTypeCompleted As GetAddressesAndContactsDataSetByContactTypeCompletedEventHandler
        
        '''<remarks/>
        Public Event GetCurrentCommunicationTemplatesCompleted As GetCurrentCommunicationTemplatesCompletedEventHandler
        
        '''<remarks/>
        Public Event GetCommunicationDataCompleted As GetCommunicationDataCompletedEventHandler
        
        '''<remarks/>
        Public Event SaveCommunicationDataCompleted As SaveCommunicationDataCompletedEventHandler
        
        '''<remarks/>
        Public Event GetVendorContactDataByCrossRefIDCompleted As GetVendorContactDataByCrossRefIDCompletedEventHandler
        
        '''<remarks/>
        Public Event LookupAddressCompleted As LookupAddressCompletedEventHandler
        
        '''<remarks/>
        Public Event LookupContactsCompleted As LookupContactsCompletedEventHandler
        
        '''<remarks/>
        Public Event GetSharedAddressesCompleted As GetSharedAddressesCompletedEventHandler
        
        '''<remarks/>
        Public Event SaveAddressRecordCompleted As SaveAddressRecordCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/SystemService/GetClinicStaffMembers", RequestNamespace:="http://localhost/Wic.Services/SystemService", ResponseNamespace:="http://localhost/Wic.Services/SystemService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function GetClinicStaffMembers(ByVal agencyId As String, ByVal serviceSiteId As String) As String
            ' Invoke finds the SOAP mapping by looking up a method of this class with the given
            ' name, so the string must stay equal to the method name. The array items become
            ' request elements in array order, so they must follow the parameter order: agencyId,
            ' then serviceSiteId. A SOAP fault or transport failure is thrown from here, not
            ' returned.
            Dim results() As Object = Me.Invoke("GetClinicStaffMembers", New Object() {agencyId, serviceSiteId})
            ' Element 0 holds the operation's return value. If the reply carries no value, CType
            ' of Nothing yields Nothing, so callers must handle a null string as well as an empty
            ' one.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetClinicStaffMembers(ByVal agencyId As String, ByVal serviceSiteId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same request without blocking. The returned IAsyncResult is the only
            ' handle to the reply and must later be passed to EndGetClinicStaffMembers. callback
            ' runs when the reply arrives, and asyncState comes back unchanged through
            ' IAsyncResult.AsyncState.
            Return Me.BeginInvoke("GetClinicStaffMembers", New Object() {agencyId, serviceSiteId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetClinicStaffMembers(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits for the request begun by the matching Begin call to finish. It
            ' rethrows any fault or transport error here, so errors surface on the End call rather
            ' than in the callback.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetClinicStaffMembersAsync(ByVal agencyId As String, ByVal serviceSiteId As String)
            ' Passes Nothing as userState, so the Completed handler receives Nothing in UserState
            ' and cannot tell this call apart from others started the same way.
            Me.GetClinicStaffMembersAsync(agencyId, serviceSiteId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetClinicStaffMembersAsync(ByVal agencyId As String, ByVal serviceSiteId As String, ByVal userState As Object)
            ' The completion delegate is built once and cached in a field, so later calls reuse it
            ' instead of creating a new delegate each time.
            If (Me.GetClinicStaffMembersOperationCompleted Is Nothing) Then
                Me.GetClinicStaffMembersOperationCompleted = AddressOf Me.OnGetClinicStaffMembersOperationCompleted
            End If
            ' InvokeAsync returns at once. Completion is posted through the synchronization
            ' context that was current at this call, for example a UI thread, and
            ' OnGetClinicStaffMembersOperationCompleted runs there. A non-null userState must
            ' differ from that of any call still outstanding on this instance, because the base
            ' class rejects duplicates.
            Me.InvokeAsync("GetClinicStaffMembers", New Object() {agencyId, serviceSiteId}, Me.GetClinicStaffMembersOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the base class's completion object and turns it into this operation's typed
        ''' event.
        ''' </summary>
        Private Sub OnGetClinicStaffMembersOperationCompleted(ByVal arg As Object)
            ' Tests the event's backing field. When no handler is subscribed, the reply, including
            ' any error, is dropped without building event arguments.
            If (Not (Me.GetClinicStaffMembersCompletedEvent) Is Nothing) Then
                ' The cast holds because InvokeAsync always hands its completion callback an
                ' InvokeCompletedEventArgs.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState pass through unchanged. Error is set for
                ' a fault or transport failure and Cancelled for a cancelled call; in either case
                ' Results holds no usable reply.
                RaiseEvent GetClinicStaffMembersCompleted(Me, New GetClinicStaffMembersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/SystemService/GetUserProfile", RequestNamespace:="http://localhost/Wic.Services/SystemService", ResponseNamespace:="http://localhost/Wic.Services/SystemService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetUserProfile(ByVal userId As String) As String
            ' The one-element array sends userId as the only request element. The name string must
            ' match this method's name for Invoke to locate its SOAP mapping.
            Dim results() As Object = Me.Invoke("GetUserProfile", New Object() {userId})
            ' Returns the reply string as is, or Nothing when the reply has no value.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetUserProfile(ByVal userId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same request as GetUserProfile without blocking; the IAsyncResult must go to
            ' EndGetUserProfile.
            Return Me.BeginInvoke("GetUserProfile", New Object() {userId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetUserProfile(ByVal asyncResult As System.IAsyncResult) As String
            ' Any failure of the call started by BeginGetUserProfile is rethrown here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetUserProfileAsync(ByVal userId As String)
            ' Forwards with a Nothing userState to the full overload.
            Me.GetUserProfileAsync(userId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetUserProfileAsync(ByVal userId As String, ByVal userState As Object)
            ' Creates the cached completion delegate on the first event-based call only.
            If (Me.GetUserProfileOperationCompleted Is Nothing) Then
                Me.GetUserProfileOperationCompleted = AddressOf Me.OnGetUserProfileOperationCompleted
            End If
            ' Argument array and operation name match the blocking GetUserProfile, so all three
            ' forms send identical requests.
            Me.InvokeAsync("GetUserProfile", New Object() {userId}, Me.GetUserProfileOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetUserProfileOperationCompleted(ByVal arg As Object)
            ' With no subscriber to GetUserProfileCompleted, the finished call is silently
            ' discarded.
            If (Not (Me.GetUserProfileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Copies the four completion values into GetUserProfileCompletedEventArgs for the
                ' subscriber.
                RaiseEvent GetUserProfileCompleted(Me, New GetUserProfileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/SystemService/SaveOutreachAgency", RequestNamespace:="http://localhost/Wic.Services/SystemService", ResponseNamespace:="http://localhost/Wic.Services/SystemService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function SaveOutreachAgency(ByVal outreachAgencyXML As String) As String
            ' outreachAgencyXML is sent as a string, so any markup it contains is escaped as text
            ' inside one request element, not sent as nested elements. The service receives the
            ' whole document as a single string value.
            Dim results() As Object = Me.Invoke("SaveOutreachAgency", New Object() {outreachAgencyXML})
            ' The reply is also a plain string; any structure inside it has to be parsed by the
            ' caller.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveOutreachAgency(ByVal outreachAgencyXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the same single-string request as SaveOutreachAgency without blocking.
            Return Me.BeginInvoke("SaveOutreachAgency", New Object() {outreachAgencyXML}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveOutreachAgency(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Rethrows any error from the save started by BeginSaveOutreachAgency.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveOutreachAgencyAsync(ByVal outreachAgencyXML As String)
            ' Forwards with a Nothing userState.
            Me.SaveOutreachAgencyAsync(outreachAgencyXML, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveOutreachAgencyAsync(ByVal outreachAgencyXML As String, ByVal userState As Object)
            ' Lazily builds and caches the delegate used by every SaveOutreachAgencyAsync call.
            If (Me.SaveOutreachAgencyOperationCompleted Is Nothing) Then
                Me.SaveOutreachAgencyOperationCompleted = AddressOf Me.OnSaveOutreachAgencyOperationCompleted
            End If
            ' The completion handler runs on the captured synchronization context, not on the
            ' caller's stack.
            Me.InvokeAsync("SaveOutreachAgency", New Object() {outreachAgencyXML}, Me.SaveOutreachAgencyOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveOutreachAgencyOperationCompleted(ByVal arg As Object)
            ' Skips raising the event when SaveOutreachAgencyCompleted has no subscribers.
            If (Not (Me.SaveOutreachAgencyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the completion data in SaveOutreachAgencyCompletedEventArgs.
                RaiseEvent SaveOutreachAgencyCompleted(Me, New SaveOutreachAgencyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/SystemService/DeleteOutreachAgency", RequestNamespace:="http://localhost/Wic.Services/SystemService", ResponseNamespace:="http://localhost/Wic.Services/SystemService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function DeleteOutreachAgency(ByVal outreachAgencyXML As String) As String
            ' Sends a string of the same shape as SaveOutreachAgency. Only the operation name and
            ' the SOAP action in the attribute decide whether the service saves or deletes, so
            ' both must stay paired with this method.
            Dim results() As Object = Me.Invoke("DeleteOutreachAgency", New Object() {outreachAgencyXML})
            ' Returns the service's reply string, or Nothing if the reply has no value.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDeleteOutreachAgency(ByVal outreachAgencyXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the delete without blocking; pair it with EndDeleteOutreachAgency.
            Return Me.BeginInvoke("DeleteOutreachAgency", New Object() {outreachAgencyXML}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDeleteOutreachAgency(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Failures of the asynchronous delete are thrown here.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteOutreachAgencyAsync(ByVal outreachAgencyXML As String)
            ' Forwards with a Nothing userState.
            Me.DeleteOutreachAgencyAsync(outreachAgencyXML, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteOutreachAgencyAsync(ByVal outreachAgencyXML As String, ByVal userState As Object)
            ' Creates the cached completion delegate on first use.
            If (Me.DeleteOutreachAgencyOperationCompleted Is Nothing) Then
                Me.DeleteOutreachAgencyOperationCompleted = AddressOf Me.OnDeleteOutreachAgencyOperationCompleted
            End If
            ' The request is identical to the blocking DeleteOutreachAgency; only the way the
            ' reply is delivered differs.
            Me.InvokeAsync("DeleteOutreachAgency", New Object() {outreachAgencyXML}, Me.DeleteOutreachAgencyOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteOutreachAgencyOperationCompleted(ByVal arg As Object)
            ' The delete result is dropped when DeleteOutreachAgencyCompleted has no subscriber.
            If (Not (Me.DeleteOutreachAgencyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the completion values through unchanged in
                ' DeleteOutreachAgencyCompletedEventArgs.
                RaiseEvent DeleteOutreachAgencyCompleted(Me, New DeleteOutreachAgencyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/SystemService/GetOutreachAgencies", RequestNamespace:="http://localhost/Wic.Services/SystemService", ResponseNamespace:="http://localhost/Wic.Services/SystemService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function GetOutreachAgencies(ByVal agencyId As String, ByVal countyCode As String, ByVal zipCode As String) As String
            ' Three strings go out in array order. For example, GetOutreachAgencies("1", "2", "3")
            ' sends agencyId 1, countyCode 2 and zipCode 3. Swapping two array items would send
            ' each value under the other's element name without any compile error.
            Dim results() As Object = Me.Invoke("GetOutreachAgencies", New Object() {agencyId, countyCode, zipCode})
            ' Element 0 is the single string the service returns for this query.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetOutreachAgencies(ByVal agencyId As String, ByVal countyCode As String, ByVal zipCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The array order here must match the blocking call so both forms send the same
            ' elements.
            Return Me.BeginInvoke("GetOutreachAgencies", New Object() {agencyId, countyCode, zipCode}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetOutreachAgencies(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Rethrows any error from the call started by BeginGetOutreachAgencies.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetOutreachAgenciesAsync(ByVal agencyId As String, ByVal countyCode As String, ByVal zipCode As String)
            ' Forwards all three filters with a Nothing userState.
            Me.GetOutreachAgenciesAsync(agencyId, countyCode, zipCode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetOutreachAgenciesAsync(ByVal agencyId As String, ByVal countyCode As String, ByVal zipCode As String, ByVal userState As Object)
            ' Caches the completion delegate the first time this operation runs asynchronously.
            If (Me.GetOutreachAgenciesOperationCompleted Is Nothing) Then
                Me.GetOutreachAgenciesOperationCompleted = AddressOf Me.OnGetOutreachAgenciesOperationCompleted
            End If
            ' Several queries with the same filters may be outstanding at once; only a non-null
            ' userState must be unique among them.
            Me.InvokeAsync("GetOutreachAgencies", New Object() {agencyId, countyCode, zipCode}, Me.GetOutreachAgenciesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetOutreachAgenciesOperationCompleted(ByVal arg As Object)
            ' No subscriber means the query result is discarded.
            If (Not (Me.GetOutreachAgenciesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds GetOutreachAgenciesCompletedEventArgs from the base class's completion
                ' data.
                RaiseEvent GetOutreachAgenciesCompleted(Me, New GetOutreachAgenciesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/SystemService/GetLocalRefData", RequestNamespace:="http://localhost/Wic.Services/SystemService", ResponseNamespace:="http://localhost/Wic.Services/SystemService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetLocalRefData(ByVal dttm As Date) As String
            ' dttm is a value type, so it is boxed into the array, and the serializer writes it as
            ' a single xs:dateTime request element.
            Dim results() As Object = Me.Invoke("GetLocalRefData", New Object() {dttm})
            ' Returns the reply string for the given Date, or Nothing when the reply has no value.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetLocalRefData(ByVal dttm As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same Date-based request without blocking; end it with EndGetLocalRefData.
            Return Me.BeginInvoke("GetLocalRefData", New Object() {dttm}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetLocalRefData(ByVal asyncResult As System.IAsyncResult) As String
            ' Errors from the asynchronous request surface here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetLocalRefDataAsync(ByVal dttm As Date)
            ' Forwards with a Nothing userState.
            Me.GetLocalRefDataAsync(dttm, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetLocalRefDataAsync(ByVal dttm As Date, ByVal userState As Object)
            ' Builds the completion delegate once and reuses it for later calls.
            If (Me.GetLocalRefDataOperationCompleted Is Nothing) Then
                Me.GetLocalRefDataOperationCompleted = AddressOf Me.OnGetLocalRefDataOperationCompleted
            End If
            ' Sends the same single Date element as the blocking call.
            Me.InvokeAsync("GetLocalRefData", New Object() {dttm}, Me.GetLocalRefDataOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetLocalRefDataOperationCompleted(ByVal arg As Object)
            ' With no handler on GetLocalRefDataCompleted, nothing is raised and the reply is
            ' lost.
            If (Not (Me.GetLocalRefDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Hands the completion values to GetLocalRefDataCompletedEventArgs unchanged.
                RaiseEvent GetLocalRefDataCompleted(Me, New GetLocalRefDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/SystemService/GetLocalRefDataTable", RequestNamespace:="http://localhost/Wic.Services/SystemService", ResponseNamespace:="http://localhost/Wic.Services/SystemService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetLocalRefDataTable(ByVal tablename As String) As String
            ' tablename is sent as the only request element; the service alone interprets its
            ' value.
            Dim results() As Object = Me.Invoke("GetLocalRefDataTable", New Object() {tablename})
            ' Element 0 is the returned string, or Nothing when the reply has no value.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetLocalRefDataTable(ByVal tablename As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form of GetLocalRefDataTable; the IAsyncResult must go to
            ' EndGetLocalRefDataTable.
            Return Me.BeginInvoke("GetLocalRefDataTable", New Object() {tablename}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetLocalRefDataTable(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for the request to finish and rethrows any error it raised.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetLocalRefDataTableAsync(ByVal tablename As String)
            ' Forwards with a Nothing userState.
            Me.GetLocalRefDataTableAsync(tablename, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetLocalRefDataTableAsync(ByVal tablename As String, ByVal userState As Object)
            ' The completion delegate is created on the first asynchronous call and kept for
            ' reuse.
            If (Me.GetLocalRefDataTableOperationCompleted Is Nothing) Then
                Me.GetLocalRefDataTableOperationCompleted = AddressOf Me.OnGetLocalRefDataTableOperationCompleted
            End If
            ' Completion is posted to the synchronization context captured here.
            Me.InvokeAsync("GetLocalRefDataTable", New Object() {tablename}, Me.GetLocalRefDataTableOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetLocalRefDataTableOperationCompleted(ByVal arg As Object)
            ' Checks for subscribers before building event arguments, so an unobserved call costs
            ' nothing further.
            If (Not (Me.GetLocalRefDataTableCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises GetLocalRefDataTableCompleted with the reply, error, cancel flag and
                ' caller state.
                RaiseEvent GetLocalRefDataTableCompleted(Me, New GetLocalRefDataTableCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
