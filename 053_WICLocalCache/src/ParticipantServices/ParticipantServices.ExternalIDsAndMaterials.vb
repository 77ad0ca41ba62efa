' Client-side SOAP proxy calls for seven participant-service operations: rejecting external
' updates, checking whether the external system is available, listing participants that lack an
' external ID, saving one or many external IDs, and reading materials or one material's name. Each
' operation is offered three ways, and all of them feed the inherited SoapHttpClientProtocol
' machinery under the same operation name: a blocking call through Invoke, a Begin/End pair
' through BeginInvoke and EndInvoke, and an event-based Async call through InvokeAsync. The
' event-based path uses a per-operation delegate field, created on first use, and a per-operation
' completion event. Its callback wraps the framework's InvokeCompletedEventArgs in an
' operation-specific args type before raising that event. Every operation returns a single String
' taken from slot 0 of the response array.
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
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/RejectExternalUpdates", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function RejectExternalUpdates(ByVal UpdateDataXML As String) As String
            ' Invoke serializes the XML string as the wrapped request element in the request
            ' namespace and blocks until the reply arrives. It then returns the unwrapped output
            ' values as an object array. A SOAP fault from the service surfaces here as a
            ' SoapException rather than as a returned string.
            Dim results() As Object = Me.Invoke("RejectExternalUpdates", New Object() {UpdateDataXML})
            ' The response carries one value, the return string, so element 0 is the whole result.
            ' A nil return comes back as Nothing, and CType passes it through unchanged.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginRejectExternalUpdates(ByVal UpdateDataXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The name string must match the attributed synchronous method, because the framework
            ' finds the operation's serialization settings by that name. The returned IAsyncResult
            ' must later be handed to EndRejectExternalUpdates to collect the result.
            Return Me.BeginInvoke("RejectExternalUpdates", New Object() {UpdateDataXML}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndRejectExternalUpdates(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits if the call is still running and rethrows any failure from it, so
            ' errors from a Begin call appear here and not in the callback.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub RejectExternalUpdatesAsync(ByVal UpdateDataXML As String)
            ' This short overload passes Nothing as the user state, so completions of overlapping
            ' calls started this way cannot be told apart by their UserState.
            Me.RejectExternalUpdatesAsync(UpdateDataXML, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub RejectExternalUpdatesAsync(ByVal UpdateDataXML As String, ByVal userState As Object)
            ' The completion delegate is built once on first use and kept in a field, so later
            ' calls reuse it instead of allocating a new delegate each time.
            If (Me.RejectExternalUpdatesOperationCompleted Is Nothing) Then
                Me.RejectExternalUpdatesOperationCompleted = AddressOf Me.OnRejectExternalUpdatesOperationCompleted
            End If
            ' InvokeAsync returns at once. When the call ends, the framework posts the delegate
            ' through the synchronization context captured here, which in a UI application means
            ' the UI thread. It passes an InvokeCompletedEventArgs that holds the results, error,
            ' cancellation flag and this userState.
            Me.InvokeAsync("RejectExternalUpdates", New Object() {UpdateDataXML}, Me.RejectExternalUpdatesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once for each finished InvokeAsync call of this operation, whether the call
        ''' succeeded, failed or was cancelled.
        ''' </summary>
        Private Sub OnRejectExternalUpdatesOperationCompleted(ByVal arg As Object)
            ' RejectExternalUpdatesCompletedEvent is the hidden backing delegate of the
            ' RejectExternalUpdatesCompleted event. With no handler attached, the outcome is
            ' dropped without building an args object.
            If (Not (Me.RejectExternalUpdatesCompletedEvent) Is Nothing) Then
                ' InvokeAsync reports completion with this framework type, so the cast matches the
                ' argument it supplies.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A failed call is not thrown here. The exception travels in the Error value of
                ' the new args, so a handler must check it before reading the result.
                RaiseEvent RejectExternalUpdatesCompleted(Me, New RejectExternalUpdatesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/IsExternalSystemAvailable", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function IsExternalSystemAvailable() As String
            ' New Object(-1) {} is a zero-length array, because VB gives the upper bound and -1
            ' means no elements. It matches an operation with no parameters.
            Dim results() As Object = Me.Invoke("IsExternalSystemAvailable", New Object(-1) {})
            ' The availability answer is a String rather than a Boolean, so callers have to
            ' interpret its text.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginIsExternalSystemAvailable(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the same empty argument array as the blocking call. The IAsyncResult is the
            ' only link to the reply and must reach EndIsExternalSystemAvailable.
            Return Me.BeginInvoke("IsExternalSystemAvailable", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndIsExternalSystemAvailable(ByVal asyncResult As System.IAsyncResult) As String
            ' Any fault or transport error from the availability check is rethrown at this point.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub IsExternalSystemAvailableAsync()
            ' Delegates to the state-taking overload with Nothing, so both overloads share one
            ' code path.
            Me.IsExternalSystemAvailableAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub IsExternalSystemAvailableAsync(ByVal userState As Object)
            ' Each operation keeps its own delegate field, so setting up this callback leaves the
            ' other operations' callbacks untouched.
            If (Me.IsExternalSystemAvailableOperationCompleted Is Nothing) Then
                Me.IsExternalSystemAvailableOperationCompleted = AddressOf Me.OnIsExternalSystemAvailableOperationCompleted
            End If
            ' The empty array tells the framework to send a request element with no child
            ' parameters.
            Me.InvokeAsync("IsExternalSystemAvailable", New Object(-1) {}, Me.IsExternalSystemAvailableOperationCompleted, userState)
        End Sub
        
        Private Sub OnIsExternalSystemAvailableOperationCompleted(ByVal arg As Object)
            ' Skips work when nobody subscribed to IsExternalSystemAvailableCompleted.
            If (Not (Me.IsExternalSystemAvailableCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The results array is passed through whole; slot 0 holds the availability string.
                RaiseEvent IsExternalSystemAvailableCompleted(Me, New IsExternalSystemAvailableCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/CompileListOfParticipantsWithoutE"& _
            "xternalID", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function CompileListOfParticipantsWithoutExternalID(ByVal AgencyID As String, ByVal ClinicID As String) As String
            ' Arguments go in declaration order, AgencyID then ClinicID. The framework maps array
            ' slots to request elements by position, so reordering the array would send each value
            ' under the other's name.
            Dim results() As Object = Me.Invoke("CompileListOfParticipantsWithoutExternalID", New Object() {AgencyID, ClinicID})
            ' The compiled list comes back as one string instead of a typed collection, so the
            ' caller must parse it.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginCompileListOfParticipantsWithoutExternalID(ByVal AgencyID As String, ByVal ClinicID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The argument order must stay the same as in the blocking call, for the same
            ' positional mapping.
            Return Me.BeginInvoke("CompileListOfParticipantsWithoutExternalID", New Object() {AgencyID, ClinicID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndCompileListOfParticipantsWithoutExternalID(ByVal asyncResult As System.IAsyncResult) As String
            ' Must receive the IAsyncResult from BeginCompileListOfParticipantsWithoutExternalID;
            ' EndInvoke ties it to that call's reply.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CompileListOfParticipantsWithoutExternalIDAsync(ByVal AgencyID As String, ByVal ClinicID As String)
            ' The agency and clinic values are forwarded unchanged, with Nothing as the user
            ' state.
            Me.CompileListOfParticipantsWithoutExternalIDAsync(AgencyID, ClinicID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CompileListOfParticipantsWithoutExternalIDAsync(ByVal AgencyID As String, ByVal ClinicID As String, ByVal userState As Object)
            ' The delegate is created lazily, as for the other operations, and is stored only the
            ' first time.
            If (Me.CompileListOfParticipantsWithoutExternalIDOperationCompleted Is Nothing) Then
                Me.CompileListOfParticipantsWithoutExternalIDOperationCompleted = AddressOf Me.OnCompileListOfParticipantsWithoutExternalIDOperationCompleted
            End If
            ' The userState given here comes back in the event args and is the caller's way to
            ' match a completion to its request.
            Me.InvokeAsync("CompileListOfParticipantsWithoutExternalID", New Object() {AgencyID, ClinicID}, Me.CompileListOfParticipantsWithoutExternalIDOperationCompleted, userState)
        End Sub
        
        Private Sub OnCompileListOfParticipantsWithoutExternalIDOperationCompleted(ByVal arg As Object)
            ' Without a subscriber to CompileListOfParticipantsWithoutExternalIDCompleted, the
            ' completion is ignored.
            If (Not (Me.CompileListOfParticipantsWithoutExternalIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, error, cancellation and user state are copied as they are into the
                ' operation-specific args.
                RaiseEvent CompileListOfParticipantsWithoutExternalIDCompleted(Me, New CompileListOfParticipantsWithoutExternalIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveExternalID", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function SaveExternalID(ByVal StateWicID As String, ByVal ExternalID As String) As String
            ' StateWicID and ExternalID are both sent as strings in this order. Swapping them in
            ' the array would store each value under the other's element name.
            Dim results() As Object = Me.Invoke("SaveExternalID", New Object() {StateWicID, ExternalID})
            ' The service's reply text is returned as it is; this method does not check it for
            ' success.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveExternalID(ByVal StateWicID As String, ByVal ExternalID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same two-argument array as the blocking call, sent without waiting for the reply.
            Return Me.BeginInvoke("SaveExternalID", New Object() {StateWicID, ExternalID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveExternalID(ByVal asyncResult As System.IAsyncResult) As String
            ' A fault raised while saving the ID is rethrown here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveExternalIDAsync(ByVal StateWicID As String, ByVal ExternalID As String)
            Me.SaveExternalIDAsync(StateWicID, ExternalID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveExternalIDAsync(ByVal StateWicID As String, ByVal ExternalID As String, ByVal userState As Object)
            ' Lazy one-time setup of the SaveExternalID completion delegate.
            If (Me.SaveExternalIDOperationCompleted Is Nothing) Then
                Me.SaveExternalIDOperationCompleted = AddressOf Me.OnSaveExternalIDOperationCompleted
            End If
            ' Several saves can be in flight at once; the userState is what separates their
            ' completions.
            Me.InvokeAsync("SaveExternalID", New Object() {StateWicID, ExternalID}, Me.SaveExternalIDOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveExternalIDOperationCompleted(ByVal arg As Object)
            ' Skips raising SaveExternalIDCompleted when it has no handlers.
            If (Not (Me.SaveExternalIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveExternalIDCompleted(Me, New SaveExternalIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveExternalIDs", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function SaveExternalIDs(ByVal ParticipantTableXML As String) As String
            ' The whole participant table travels as one string argument. Its XML is therefore
            ' escaped as text inside the SOAP body rather than sent as structured elements.
            Dim results() As Object = Me.Invoke("SaveExternalIDs", New Object() {ParticipantTableXML})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveExternalIDs(ByVal ParticipantTableXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The table XML is sent in the background; the string must stay valid XML for the
            ' service to read it.
            Return Me.BeginInvoke("SaveExternalIDs", New Object() {ParticipantTableXML}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveExternalIDs(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any fault from the batch save.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveExternalIDsAsync(ByVal ParticipantTableXML As String)
            Me.SaveExternalIDsAsync(ParticipantTableXML, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveExternalIDsAsync(ByVal ParticipantTableXML As String, ByVal userState As Object)
            ' Lazy one-time setup of the batch-save completion delegate.
            If (Me.SaveExternalIDsOperationCompleted Is Nothing) Then
                Me.SaveExternalIDsOperationCompleted = AddressOf Me.OnSaveExternalIDsOperationCompleted
            End If
            ' One request carries the whole batch, so one completion event reports the outcome of
            ' all IDs together.
            Me.InvokeAsync("SaveExternalIDs", New Object() {ParticipantTableXML}, Me.SaveExternalIDsOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveExternalIDsOperationCompleted(ByVal arg As Object)
            ' Skips raising SaveExternalIDsCompleted when it has no handlers.
            If (Not (Me.SaveExternalIDsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveExternalIDsCompleted(Me, New SaveExternalIDsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetMaterial", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function GetMaterial() As String
            ' No parameters, so an empty argument array is sent. The whole material list comes
            ' back as a single string.
            Dim results() As Object = Me.Invoke("GetMaterial", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetMaterial(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The begin side of GetMaterial sends the same empty array.
            Return Me.BeginInvoke("GetMaterial", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetMaterial(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns slot 0 of the reply, or rethrows the call's fault.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetMaterialAsync()
            Me.GetMaterialAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetMaterialAsync(ByVal userState As Object)
            ' Lazy one-time setup of the GetMaterial completion delegate.
            If (Me.GetMaterialOperationCompleted Is Nothing) Then
                Me.GetMaterialOperationCompleted = AddressOf Me.OnGetMaterialOperationCompleted
            End If
            ' Sends no arguments; the material string arrives later in
            ' GetMaterialCompletedEventArgs.
            Me.InvokeAsync("GetMaterial", New Object(-1) {}, Me.GetMaterialOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetMaterialOperationCompleted(ByVal arg As Object)
            ' Skips raising GetMaterialCompleted when it has no handlers.
            If (Not (Me.GetMaterialCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetMaterialCompleted(Me, New GetMaterialCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetMaterialNameByID", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function GetMaterialNameByID(ByVal materialid As Integer) As String
            ' The Integer is boxed into the object array, and the serializer writes it as an int
            ' element. A materialid of 0 is still sent as 0; it is not treated as missing.
            Dim results() As Object = Me.Invoke("GetMaterialNameByID", New Object() {materialid})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetMaterialNameByID(ByVal materialid As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the boxed materialid without blocking.
            Return Me.BeginInvoke("GetMaterialNameByID", New Object() {materialid}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetMaterialNameByID(ByVal asyncResult As System.IAsyncResult) As String
            ' Must receive the IAsyncResult from BeginGetMaterialNameByID.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetMaterialNameByIDAsync(ByVal materialid As Integer)
            Me.GetMaterialNameByIDAsync(materialid, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetMaterialNameByIDAsync(ByVal materialid As Integer, ByVal userState As Object)
            ' Lazy one-time setup of the material-name completion delegate.
            If (Me.GetMaterialNameByIDOperationCompleted Is Nothing) Then
                Me.GetMaterialNameByIDOperationCompleted = AddressOf Me.OnGetMaterialNameByIDOperationCompleted
            End If
            ' The id is boxed the same way as in the blocking call. The name arrives later through
            ' GetMaterialNameByIDCompleted.
            Me.InvokeAsync("GetMaterialNameByID", New Object() {materialid}, Me.GetMaterialNameByIDOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetMaterialNameByIDOperationCompleted(ByVal arg As Object)
            ' Skips building args when GetMaterialNameByIDCompleted has no subscribers.
            If (Not (Me.GetMaterialNameByIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the outcome so the handler gets the name in slot 0 of Results, or the
                ' error if the lookup failed.
                RaiseEvent GetMaterialNameByIDCompleted(Me, New GetMaterialNameByIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
