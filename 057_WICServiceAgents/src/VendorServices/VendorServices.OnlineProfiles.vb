' Calls a remote SOAP web service for vendor, occurrence, online-profile and abuse records from
' the client side. Each operation is exposed three ways: a blocking method, a Begin/End pair, and
' an event-based ...Async method whose outcome arrives through a ...Completed event. All three go
' through SoapHttpClientProtocol's Invoke, BeginInvoke or InvokeAsync. They pass the operation
' name and an object array of arguments in the order the parameters are declared. The reply's
' first element is then cast to the declared return type. For the event-based path, each operation
' lazily caches its callback delegate in a field of the class, and a private handler raises the
' public event.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace VendorServices
    
    Partial Public Class VendorServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetMonitoringEvents", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function GetMonitoringEvents(ByVal OccurrenceID As Integer) As DataSet
            ' Invoke finds the SOAP settings by looking up the method whose name equals this
            ' string, so the string must stay identical to the method name. In the wrapped literal
            ' style, OccurrenceID is written as a child element named after the parameter, so
            ' renaming the parameter changes the request on the wire. The call blocks until the
            ' reply arrives. A failure surfaces as an exception, such as a SoapException for a
            ' SOAP fault, rather than as a return value.
            Dim results() As Object = Me.Invoke("GetMonitoringEvents", New Object() {OccurrenceID})
            ' results holds the return value at index 0, followed by any ByRef values; this
            ' operation has none. A nil reply gives Nothing, and a value of another type makes
            ' CType throw InvalidCastException.
            Return CType(results(0),DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginGetMonitoringEvents(ByVal OccurrenceID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the same request without blocking. When the reply is ready, callback receives
            ' the IAsyncResult, whose AsyncState is asyncState. The callback does not run on the
            ' caller's synchronization context, so UI code must marshal back itself.
            Return Me.BeginInvoke("GetMonitoringEvents", New Object() {OccurrenceID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetMonitoringEvents(ByVal asyncResult As System.IAsyncResult) As DataSet
            ' Blocks until the request started by BeginGetMonitoringEvents finishes. The argument
            ' must be the IAsyncResult that call returned. Any exception raised by the request,
            ' including a SOAP fault, is rethrown here rather than in the callback.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Unpacks the DataSet from index 0, the same as the blocking call.
            Return CType(results(0),DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetMonitoringEventsAsync(ByVal OccurrenceID As Integer)
            ' Passes Nothing as userState, so every handler sees UserState as Nothing and cannot
            ' tell concurrent calls apart by it.
            Me.GetMonitoringEventsAsync(OccurrenceID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetMonitoringEventsAsync(ByVal OccurrenceID As Integer, ByVal userState As Object)
            ' The delegate is built once per instance and reused by every later call of this
            ' operation, so no SendOrPostCallback is allocated per request.
            If (Me.GetMonitoringEventsOperationCompleted Is Nothing) Then
                ' Points the cached delegate at the private handler below, which turns the raw
                ' completion into the public event.
                Me.GetMonitoringEventsOperationCompleted = AddressOf Me.OnGetMonitoringEventsOperationCompleted
            End If
            ' InvokeAsync captures the current synchronization context, so the handler below, and
            ' the event it raises, run on that context (for example a UI thread) when one exists.
            ' userState travels with the request. If it is not Nothing, it must differ from that
            ' of every call still pending on this instance. The base CancelAsync takes the same
            ' object to cancel this call.
            Me.InvokeAsync("GetMonitoringEvents", New Object() {OccurrenceID}, Me.GetMonitoringEventsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Takes Object because it serves as a SendOrPostCallback, which is the delegate type
        ''' InvokeAsync expects.
        ''' </summary>
        Private Sub OnGetMonitoringEventsOperationCompleted(ByVal arg As Object)
            ' GetMonitoringEventsCompletedEvent is the backing field VB creates for the
            ' GetMonitoringEventsCompleted event. It is Nothing when no handler is attached, and
            ' in that case the completed call is dropped without building any args object.
            If (Not (Me.GetMonitoringEventsCompletedEvent) Is Nothing) Then
                ' InvokeAsync posts an InvokeCompletedEventArgs to its callback, so this cast
                ' matches what arrives. Its Results array has the same layout as results in the
                ' blocking call.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards Results unchanged, together with Error, Cancelled and the caller's
                ' UserState. Handlers must check Error and Cancelled before relying on any result,
                ' because a failed or cancelled call carries no usable reply.
                RaiseEvent GetMonitoringEventsCompleted(Me, New GetMonitoringEventsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetAllOccurrencesBelow", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAllOccurrencesBelow(ByVal OccurrenceID As Integer) As DataSet
            ' Same request shape as GetMonitoringEvents: one integer element named OccurrenceID,
            ' but sent under this operation's own SOAPAction and wrapper element.
            Dim results() As Object = Me.Invoke("GetAllOccurrencesBelow", New Object() {OccurrenceID})
            ' The DataSet from the reply sits at index 0. It is Nothing if the service returned
            ' nil.
            Return CType(results(0),DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginGetAllOccurrencesBelow(ByVal OccurrenceID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The returned IAsyncResult is the token EndGetAllOccurrencesBelow needs to collect
            ' the reply.
            Return Me.BeginInvoke("GetAllOccurrencesBelow", New Object() {OccurrenceID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetAllOccurrencesBelow(ByVal asyncResult As System.IAsyncResult) As DataSet
            ' Waits for completion if needed and rethrows whatever the request raised.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetAllOccurrencesBelowAsync(ByVal OccurrenceID As Integer)
            ' Uses a Nothing userState, as the other single-argument overloads in this class do.
            Me.GetAllOccurrencesBelowAsync(OccurrenceID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetAllOccurrencesBelowAsync(ByVal OccurrenceID As Integer, ByVal userState As Object)
            ' Lazy, once-per-instance caching of the completion delegate, as for
            ' GetMonitoringEvents.
            If (Me.GetAllOccurrencesBelowOperationCompleted Is Nothing) Then
                Me.GetAllOccurrencesBelowOperationCompleted = AddressOf Me.OnGetAllOccurrencesBelowOperationCompleted
            End If
            ' The operation name string must match GetAllOccurrencesBelow exactly, because the
            ' SOAP settings are looked up by name. A mismatch fails at call time, not at compile
            ' time.
            Me.InvokeAsync("GetAllOccurrencesBelow", New Object() {OccurrenceID}, Me.GetAllOccurrencesBelowOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAllOccurrencesBelowOperationCompleted(ByVal arg As Object)
            ' Skips the work when no handler is attached to GetAllOccurrencesBelowCompleted.
            If (Not (Me.GetAllOccurrencesBelowCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the completion data in the operation-specific args type and raises the
                ' event on the context captured by InvokeAsync.
                RaiseEvent GetAllOccurrencesBelowCompleted(Me, New GetAllOccurrencesBelowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetValidVendorStamps", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetValidVendorStamps() As String
            ' New Object(-1) {} is an empty array, since an upper bound of -1 means zero elements.
            ' That matches an operation with no parameters, so the request body is only the empty
            ' wrapper element.
            Dim results() As Object = Me.Invoke("GetValidVendorStamps", New Object(-1) {})
            ' The reply is a single string at index 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetValidVendorStamps(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Also sends an empty argument array. The argument count must still agree with the
            ' target method's parameters, which here is zero.
            Return Me.BeginInvoke("GetValidVendorStamps", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetValidVendorStamps(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke returns the same array shape as Invoke, so index 0 is again the string.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetValidVendorStampsAsync()
            ' No-argument overload; the only thing it supplies is a Nothing userState.
            Me.GetValidVendorStampsAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetValidVendorStampsAsync(ByVal userState As Object)
            ' Caches the delegate on first use only.
            If (Me.GetValidVendorStampsOperationCompleted Is Nothing) Then
                Me.GetValidVendorStampsOperationCompleted = AddressOf Me.OnGetValidVendorStampsOperationCompleted
            End If
            ' Empty argument array, matching the parameterless operation.
            Me.InvokeAsync("GetValidVendorStamps", New Object(-1) {}, Me.GetValidVendorStampsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetValidVendorStampsOperationCompleted(ByVal arg As Object)
            ' Checks the event's backing field so nothing is built or raised without a subscriber.
            If (Not (Me.GetValidVendorStampsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the raw completion data through to
                ' GetValidVendorStampsCompletedEventArgs.
                RaiseEvent GetValidVendorStampsCompleted(Me, New GetValidVendorStampsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveOnlineProfiles", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveOnlineProfiles(ByVal ds As DataSet) As String
            ' The DataSet is written into the request by XmlSerializer's DataSet support, as an
            ' inline schema followed by the data. Tables, columns and row states therefore travel
            ' with it.
            Dim results() As Object = Me.Invoke("SaveOnlineProfiles", New Object() {ds})
            ' The service answers with a string at index 0. The blocking call returns it
            ' unchanged.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveOnlineProfiles(ByVal ds As DataSet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The DataSet is captured in the argument array when the call starts. Changing it
            ' before the request is written may change what gets sent.
            Return Me.BeginInvoke("SaveOnlineProfiles", New Object() {ds}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveOnlineProfiles(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows failures of the save and otherwise returns the string reply.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveOnlineProfilesAsync(ByVal ds As DataSet)
            ' Forwards to the two-argument overload with Nothing as userState.
            Me.SaveOnlineProfilesAsync(ds, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveOnlineProfilesAsync(ByVal ds As DataSet, ByVal userState As Object)
            ' Creates the delegate only once per instance.
            If (Me.SaveOnlineProfilesOperationCompleted Is Nothing) Then
                Me.SaveOnlineProfilesOperationCompleted = AddressOf Me.OnSaveOnlineProfilesOperationCompleted
            End If
            ' Sends the DataSet in the same single-element argument array as the blocking call.
            Me.InvokeAsync("SaveOnlineProfiles", New Object() {ds}, Me.SaveOnlineProfilesOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveOnlineProfilesOperationCompleted(ByVal arg As Object)
            ' No handler on SaveOnlineProfilesCompleted means the result is discarded.
            If (Not (Me.SaveOnlineProfilesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises SaveOnlineProfilesCompleted with the results, error, cancellation flag
                ' and user state.
                RaiseEvent SaveOnlineProfilesCompleted(Me, New SaveOnlineProfilesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetOnlineProfiles", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function GetOnlineProfiles(ByVal VendorID As String) As String
            ' Sends VendorID as a string element named after the parameter, so that name is part
            ' of the request format the service expects.
            Dim results() As Object = Me.Invoke("GetOnlineProfiles", New Object() {VendorID})
            ' Returns the string from index 0, or Nothing for a nil reply.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetOnlineProfiles(ByVal VendorID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the lookup; the returned IAsyncResult goes to EndGetOnlineProfiles.
            Return Me.BeginInvoke("GetOnlineProfiles", New Object() {VendorID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetOnlineProfiles(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the lookup started by BeginGetOnlineProfiles ends and rethrows its
            ' failure, if any.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetOnlineProfilesAsync(ByVal VendorID As String)
            ' Overload without state; UserState will be Nothing in the event.
            Me.GetOnlineProfilesAsync(VendorID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetOnlineProfilesAsync(ByVal VendorID As String, ByVal userState As Object)
            ' Reuses the cached completion delegate after the first call.
            If (Me.GetOnlineProfilesOperationCompleted Is Nothing) Then
                Me.GetOnlineProfilesOperationCompleted = AddressOf Me.OnGetOnlineProfilesOperationCompleted
            End If
            ' Captures the synchronization context and queues the request. Completion arrives
            ' through OnGetOnlineProfilesOperationCompleted.
            Me.InvokeAsync("GetOnlineProfiles", New Object() {VendorID}, Me.GetOnlineProfilesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetOnlineProfilesOperationCompleted(ByVal arg As Object)
            ' Only builds and raises the event when at least one handler is attached.
            If (Not (Me.GetOnlineProfilesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetOnlineProfilesCompleted(Me, New GetOnlineProfilesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetOnlineProfilesByUsername", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function GetOnlineProfilesByUsername(ByVal userName As String) As String
            ' The element is named userName with this exact casing, since XML element names are
            ' case-sensitive and come from the parameter name.
            Dim results() As Object = Me.Invoke("GetOnlineProfilesByUsername", New Object() {userName})
            ' The profile lookup result comes back as a string at index 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetOnlineProfilesByUsername(ByVal userName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begins the by-username lookup without blocking the calling thread.
            Return Me.BeginInvoke("GetOnlineProfilesByUsername", New Object() {userName}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetOnlineProfilesByUsername(ByVal asyncResult As System.IAsyncResult) As String
            ' The IAsyncResult must come from BeginGetOnlineProfilesByUsername, or EndInvoke
            ' cannot match it to a request.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetOnlineProfilesByUsernameAsync(ByVal userName As String)
            Me.GetOnlineProfilesByUsernameAsync(userName, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetOnlineProfilesByUsernameAsync(ByVal userName As String, ByVal userState As Object)
            If (Me.GetOnlineProfilesByUsernameOperationCompleted Is Nothing) Then
                ' Binds the cached delegate to the handler that raises
                ' GetOnlineProfilesByUsernameCompleted.
                Me.GetOnlineProfilesByUsernameOperationCompleted = AddressOf Me.OnGetOnlineProfilesByUsernameOperationCompleted
            End If
            ' The operation name string must match the method name GetOnlineProfilesByUsername for
            ' the SOAP metadata lookup to succeed.
            Me.InvokeAsync("GetOnlineProfilesByUsername", New Object() {userName}, Me.GetOnlineProfilesByUsernameOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetOnlineProfilesByUsernameOperationCompleted(ByVal arg As Object)
            ' Drops the completion when nobody subscribed.
            If (Not (Me.GetOnlineProfilesByUsernameCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetOnlineProfilesByUsernameCompleted(Me, New GetOnlineProfilesByUsernameCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetNextPVendorID", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetNextPVendorID() As String
            ' Takes no arguments, so the request carries an empty wrapper. Whatever string the
            ' service returns is passed back unchanged.
            Dim results() As Object = Me.Invoke("GetNextPVendorID", New Object(-1) {})
            ' Casts index 0 to String; a nil reply becomes Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetNextPVendorID(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form of GetNextPVendorID with an empty argument array.
            Return Me.BeginInvoke("GetNextPVendorID", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetNextPVendorID(ByVal asyncResult As System.IAsyncResult) As String
            ' Completes the request and returns the same string the blocking call would.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetNextPVendorIDAsync()
            Me.GetNextPVendorIDAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetNextPVendorIDAsync(ByVal userState As Object)
            ' Creates the delegate the first time this async method runs on the instance.
            If (Me.GetNextPVendorIDOperationCompleted Is Nothing) Then
                Me.GetNextPVendorIDOperationCompleted = AddressOf Me.OnGetNextPVendorIDOperationCompleted
            End If
            ' Queues the parameterless request with the caller's userState.
            Me.InvokeAsync("GetNextPVendorID", New Object(-1) {}, Me.GetNextPVendorIDOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetNextPVendorIDOperationCompleted(ByVal arg As Object)
            ' Raises GetNextPVendorIDCompleted only if a handler is attached.
            If (Not (Me.GetNextPVendorIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetNextPVendorIDCompleted(Me, New GetNextPVendorIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SavePVendor", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub SavePVendor(ByVal VendorID As String, ByVal TradeName As String)
            ' The array order must follow the declared parameter order, VendorID then TradeName,
            ' because Invoke matches arguments by position. The operation returns nothing, so the
            ' result array is discarded, but failures still surface as exceptions.
            Me.Invoke("SavePVendor", New Object() {VendorID, TradeName})
        End Sub
        
        '''<remarks/>
        Public Function BeginSavePVendor(ByVal VendorID As String, ByVal TradeName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the save with both values in the same order as the blocking call.
            Return Me.BeginInvoke("SavePVendor", New Object() {VendorID, TradeName}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Sub EndSavePVendor(ByVal asyncResult As System.IAsyncResult)
            ' Called only to wait for the request and rethrow any failure, since there is no
            ' return value to unpack.
            Me.EndInvoke(asyncResult)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SavePVendorAsync(ByVal VendorID As String, ByVal TradeName As String)
            ' Adds a Nothing userState and forwards both values.
            Me.SavePVendorAsync(VendorID, TradeName, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SavePVendorAsync(ByVal VendorID As String, ByVal TradeName As String, ByVal userState As Object)
            ' Caches the delegate once per instance.
            If (Me.SavePVendorOperationCompleted Is Nothing) Then
                Me.SavePVendorOperationCompleted = AddressOf Me.OnSavePVendorOperationCompleted
            End If
            ' Queues the save. Its outcome reaches SavePVendorCompleted through the handler below.
            Me.InvokeAsync("SavePVendor", New Object() {VendorID, TradeName}, Me.SavePVendorOperationCompleted, userState)
        End Sub
        
        Private Sub OnSavePVendorOperationCompleted(ByVal arg As Object)
            ' Nothing is raised when SavePVendorCompleted has no handlers.
            If (Not (Me.SavePVendorCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' With no result to carry, the plain AsyncCompletedEventArgs reports only Error,
                ' Cancelled and UserState, and Results is not forwarded.
                RaiseEvent SavePVendorCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/HasAppVendorRecord", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function HasAppVendorRecord(ByVal VendorID As String, ByVal OccurenceID As Integer) As Boolean
            ' The second element is named OccurenceID, spelled as the parameter is. Wrapped
            ' literal style uses parameter names as element names, so that spelling is part of the
            ' contract with the service.
            Dim results() As Object = Me.Invoke("HasAppVendorRecord", New Object() {VendorID, OccurenceID})
            ' Under VB conversion rules, CType of a Nothing result to Boolean yields False. A nil
            ' reply is therefore indistinguishable from a genuine False.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Function BeginHasAppVendorRecord(ByVal VendorID As String, ByVal OccurenceID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the check with VendorID and OccurenceID in the declared order.
            Return Me.BeginInvoke("HasAppVendorRecord", New Object() {VendorID, OccurenceID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndHasAppVendorRecord(ByVal asyncResult As System.IAsyncResult) As Boolean
            ' Waits for the check and rethrows any failure.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Applies the same Boolean conversion as the blocking call, so Nothing again becomes
            ' False.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub HasAppVendorRecordAsync(ByVal VendorID As String, ByVal OccurenceID As Integer)
            ' Supplies Nothing as userState.
            Me.HasAppVendorRecordAsync(VendorID, OccurenceID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub HasAppVendorRecordAsync(ByVal VendorID As String, ByVal OccurenceID As Integer, ByVal userState As Object)
            ' One-time creation of the completion delegate.
            If (Me.HasAppVendorRecordOperationCompleted Is Nothing) Then
                Me.HasAppVendorRecordOperationCompleted = AddressOf Me.OnHasAppVendorRecordOperationCompleted
            End If
            ' Queues the check; completion goes to OnHasAppVendorRecordOperationCompleted.
            Me.InvokeAsync("HasAppVendorRecord", New Object() {VendorID, OccurenceID}, Me.HasAppVendorRecordOperationCompleted, userState)
        End Sub
        
        Private Sub OnHasAppVendorRecordOperationCompleted(ByVal arg As Object)
            ' Builds no args object when the event has no subscribers.
            If (Not (Me.HasAppVendorRecordCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises HasAppVendorRecordCompleted with the raw Results array, which holds the
                ' Boolean at index 0 on success.
                RaiseEvent HasAppVendorRecordCompleted(Me, New HasAppVendorRecordCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/TransmitEBTVendorFile", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TransmitEBTVendorFile() As String
            ' A parameterless operation. The call blocks until the service replies, so its
            ' duration depends entirely on the server-side work behind the request.
            Dim results() As Object = Me.Invoke("TransmitEBTVendorFile", New Object(-1) {})
            ' The service's string reply is returned from index 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginTransmitEBTVendorFile(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form; pair it with EndTransmitEBTVendorFile to get the reply or the exception.
            Return Me.BeginInvoke("TransmitEBTVendorFile", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndTransmitEBTVendorFile(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows a failed transmission and otherwise returns the string reply.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub TransmitEBTVendorFileAsync()
            Me.TransmitEBTVendorFileAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub TransmitEBTVendorFileAsync(ByVal userState As Object)
            ' Caches the completion delegate on first use.
            If (Me.TransmitEBTVendorFileOperationCompleted Is Nothing) Then
                Me.TransmitEBTVendorFileOperationCompleted = AddressOf Me.OnTransmitEBTVendorFileOperationCompleted
            End If
            ' Queues the request with an empty argument array and the caller's userState.
            Me.InvokeAsync("TransmitEBTVendorFile", New Object(-1) {}, Me.TransmitEBTVendorFileOperationCompleted, userState)
        End Sub
        
        Private Sub OnTransmitEBTVendorFileOperationCompleted(ByVal arg As Object)
            ' Raises TransmitEBTVendorFileCompleted only if handled.
            If (Not (Me.TransmitEBTVendorFileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent TransmitEBTVendorFileCompleted(Me, New TransmitEBTVendorFileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveAbusesNoted", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function SaveAbusesNoted(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal abuses() As Abuse) As String
            ' Sends four arguments in declared order. XmlSerializer writes startDate as
            ' xs:dateTime, isEvent as xs:boolean and abuses as a sequence of Abuse elements, so
            ' Abuse must itself be XML-serializable.
            Dim results() As Object = Me.Invoke("SaveAbusesNoted", New Object() {startDate, parentId, isEvent, abuses})
            ' The string reply from the save is returned from index 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveAbusesNoted(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal abuses() As Abuse, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the save with the same four arguments in the same order as the blocking call.
            Return Me.BeginInvoke("SaveAbusesNoted", New Object() {startDate, parentId, isEvent, abuses}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveAbusesNoted(ByVal asyncResult As System.IAsyncResult) As String
            ' Completes the save, rethrowing any SOAP fault or transport error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveAbusesNotedAsync(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal abuses() As Abuse)
            ' Forwards all four values and a Nothing userState.
            Me.SaveAbusesNotedAsync(startDate, parentId, isEvent, abuses, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveAbusesNotedAsync(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal abuses() As Abuse, ByVal userState As Object)
            ' Creates the delegate only on the first async save.
            If (Me.SaveAbusesNotedOperationCompleted Is Nothing) Then
                Me.SaveAbusesNotedOperationCompleted = AddressOf Me.OnSaveAbusesNotedOperationCompleted
            End If
            ' The abuses array is placed in the argument array by reference. Changes made to it
            ' before serialization may affect the request.
            Me.InvokeAsync("SaveAbusesNoted", New Object() {startDate, parentId, isEvent, abuses}, Me.SaveAbusesNotedOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveAbusesNotedOperationCompleted(ByVal arg As Object)
            ' Skips building the args object when no one handles SaveAbusesNotedCompleted.
            If (Not (Me.SaveAbusesNotedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the typed completion event with the results, error, cancellation flag and
                ' state.
                RaiseEvent SaveAbusesNotedCompleted(Me, New SaveAbusesNotedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetAbuse", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function GetAbuse(ByVal abuseId As Integer) As String
            ' Sends the integer as an element named abuseId and returns the string reply from
            ' index 0.
            Dim results() As Object = Me.Invoke("GetAbuse", New Object() {abuseId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetAbuse(ByVal abuseId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts GetAbuse without blocking. The returned IAsyncResult identifies this request
            ' to EndInvoke, whose results(0) holds the string reply.
            Return Me.BeginInvoke("GetAbuse", New Object() {abuseId}, callback, asyncState)
        End Function
        
    End Class
    
End Namespace
