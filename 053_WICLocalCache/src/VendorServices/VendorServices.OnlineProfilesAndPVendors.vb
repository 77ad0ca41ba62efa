' Client-side calls to a SOAP vendor web service, each remote operation offered as a blocking
' call, a Begin/End pair and an event-based Async call. All of these go through the inherited
' Invoke, BeginInvoke/EndInvoke and InvokeAsync of SoapHttpClientProtocol, keyed by the
' operation's method name as a string. That string must match the attributed synchronous method,
' because the base class looks up that method's SOAP action, namespaces and extension attributes
' by name, so the Begin and Async forms reuse its metadata. Event-based calls keep one completion
' delegate per operation, created on first use, and a private handler that raises a typed
' Completed event. Replies come back as an object array whose element 0 is the return value, cast
' to DataSet, String or Boolean.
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
        
        ''' <summary>
        ''' Runs when an event-based GetBaseFoodCategories call finishes; the base class hands over
        ''' its InvokeCompletedEventArgs typed as Object, so the cast is needed to reach Results,
        ''' Error, Cancelled and UserState.
        ''' </summary>
        Private Sub OnGetBaseFoodCategoriesOperationCompleted(ByVal arg As Object)
            ' The hidden event backing field is Nothing while no handler is attached, so this
            ' check skips building event arguments that nobody would receive.
            If (Not (Me.GetBaseFoodCategoriesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Copies all four values into the operation-specific arguments; a fault or
                ' cancellation reaches subscribers through Error and Cancelled here instead of
                ' being thrown.
                RaiseEvent GetBaseFoodCategoriesCompleted(Me, New GetBaseFoodCategoriesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetDistributionItems", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetDistributionItems() As DataSet
            ' New Object(-1) {} is an array with upper bound -1, that is zero elements, matching
            ' an operation with no parameters; Invoke blocks until the reply arrives and throws on
            ' a SOAP fault or transport error.
            Dim results() As Object = Me.Invoke("GetDistributionItems", New Object(-1) {})
            ' Element 0 of the reply array holds the return value; if it is Nothing the cast
            ' yields Nothing rather than throwing, so callers should allow for a missing DataSet.
            Return CType(results(0),DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginGetDistributionItems(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same request without blocking; callback runs on completion, asyncState
            ' travels in the returned IAsyncResult, and that IAsyncResult must later be passed to
            ' EndGetDistributionItems.
            Return Me.BeginInvoke("GetDistributionItems", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetDistributionItems(ByVal asyncResult As System.IAsyncResult) As DataSet
            ' EndInvoke waits if the call is still running and rethrows any error the request
            ' produced, so failures of the Begin form surface here and not at
            ' BeginGetDistributionItems.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetDistributionItemsAsync()
            ' Passing Nothing as userState means overlapping calls through this overload share the
            ' same state value; the base class rejects a second simultaneous call whose user state
            ' matches one still pending.
            Me.GetDistributionItemsAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetDistributionItemsAsync(ByVal userState As Object)
            ' The delegate is created once and kept, so every later async call of this operation
            ' reuses the same handler instead of allocating a new one.
            If (Me.GetDistributionItemsOperationCompleted Is Nothing) Then
                Me.GetDistributionItemsOperationCompleted = AddressOf Me.OnGetDistributionItemsOperationCompleted
            End If
            ' Returns at once; the base class later calls the stored delegate, posting it through
            ' the synchronization context that was current when this method ran.
            Me.InvokeAsync("GetDistributionItems", New Object(-1) {}, Me.GetDistributionItemsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetDistributionItemsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetDistributionItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed arguments wrap the raw Results array, so subscribers read the DataSet
                ' from them rather than indexing the array themselves.
                RaiseEvent GetDistributionItemsCompleted(Me, New GetDistributionItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/CheckLogo", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function CheckLogo(ByVal pLogoID As String, ByVal pDescription As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal pSHA512Hash() As Byte) As String
            ' The array order pLogoID, pDescription, pSHA512Hash must match this method's
            ' parameter order, because the base class pairs array elements with parameters by
            ' position when writing the wrapped request.
            Dim results() As Object = Me.Invoke("CheckLogo", New Object() {pLogoID, pDescription, pSHA512Hash})
            ' The service's reply is returned as a string without interpretation; its meaning is
            ' decided by the caller.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginCheckLogo(ByVal pLogoID As String, ByVal pDescription As String, ByVal pSHA512Hash() As Byte, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Must send the same three arguments in the same order as CheckLogo, since both use
            ' the CheckLogo metadata; e.g. swapping pDescription and pLogoID here would send each
            ' value under the other element name.
            Return Me.BeginInvoke("CheckLogo", New Object() {pLogoID, pDescription, pSHA512Hash}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndCheckLogo(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the reply string; errors from the remote call are rethrown here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CheckLogoAsync(ByVal pLogoID As String, ByVal pDescription As String, ByVal pSHA512Hash() As Byte)
            ' Delegates to the four-argument overload with Nothing as user state, so only that
            ' overload holds the call logic.
            Me.CheckLogoAsync(pLogoID, pDescription, pSHA512Hash, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CheckLogoAsync(ByVal pLogoID As String, ByVal pDescription As String, ByVal pSHA512Hash() As Byte, ByVal userState As Object)
            ' Lazily creates the completion delegate on the first event-based CheckLogo call and
            ' keeps it for the object's lifetime.
            If (Me.CheckLogoOperationCompleted Is Nothing) Then
                Me.CheckLogoOperationCompleted = AddressOf Me.OnCheckLogoOperationCompleted
            End If
            ' The hash bytes are serialized as base64 text because of the XmlElementAttribute on
            ' pSHA512Hash in CheckLogo; a 64-byte array, for example, becomes 88 characters.
            Me.InvokeAsync("CheckLogo", New Object() {pLogoID, pDescription, pSHA512Hash}, Me.CheckLogoOperationCompleted, userState)
        End Sub
        
        Private Sub OnCheckLogoOperationCompleted(ByVal arg As Object)
            ' Skips raising when CheckLogoCompleted has no subscribers.
            If (Not (Me.CheckLogoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The reply string is carried inside Results; a failed call supplies Error
                ' instead.
                RaiseEvent CheckLogoCompleted(Me, New CheckLogoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetMonitoringEvents", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetMonitoringEvents(ByVal OccurrenceID As Integer) As DataSet
            ' OccurrenceID is boxed into the array and written as an integer element inside the
            ' request wrapper named after the operation.
            Dim results() As Object = Me.Invoke("GetMonitoringEvents", New Object() {OccurrenceID})
            ' The reply is cast to DataSet; an empty or Nothing element gives Nothing.
            Return CType(results(0),DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginGetMonitoringEvents(ByVal OccurrenceID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same single argument as the blocking form; the IAsyncResult returned here is the
            ' only handle for collecting the result.
            Return Me.BeginInvoke("GetMonitoringEvents", New Object() {OccurrenceID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetMonitoringEvents(ByVal asyncResult As System.IAsyncResult) As DataSet
            ' Blocks until completion if needed and rethrows any fault from the request.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetMonitoringEventsAsync(ByVal OccurrenceID As Integer)
            ' Forwards with Nothing as user state, so at most one call through this overload can
            ' be pending on this instance at a time.
            Me.GetMonitoringEventsAsync(OccurrenceID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetMonitoringEventsAsync(ByVal OccurrenceID As Integer, ByVal userState As Object)
            ' The delegate field is filled only once; later calls skip this branch.
            If (Me.GetMonitoringEventsOperationCompleted Is Nothing) Then
                Me.GetMonitoringEventsOperationCompleted = AddressOf Me.OnGetMonitoringEventsOperationCompleted
            End If
            ' Completion and any error are reported only through GetMonitoringEventsCompleted;
            ' this call itself does not throw for service faults.
            Me.InvokeAsync("GetMonitoringEvents", New Object() {OccurrenceID}, Me.GetMonitoringEventsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetMonitoringEventsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetMonitoringEventsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The DataSet, if any, is reachable only through the typed arguments built from
                ' Results.
                RaiseEvent GetMonitoringEventsCompleted(Me, New GetMonitoringEventsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetAllOccurrencesBelow", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetAllOccurrencesBelow(ByVal OccurrenceID As Integer) As DataSet
            ' Same argument shape as GetMonitoringEvents, an integer occurrence ID, but a separate
            ' SOAP action taken from this method's attribute.
            Dim results() As Object = Me.Invoke("GetAllOccurrencesBelow", New Object() {OccurrenceID})
            ' Element 0 carries the DataSet reply; Nothing is passed through unchanged.
            Return CType(results(0),DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginGetAllOccurrencesBelow(ByVal OccurrenceID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the request without blocking; pair every call with EndGetAllOccurrencesBelow
            ' to collect the result and observe failures.
            Return Me.BeginInvoke("GetAllOccurrencesBelow", New Object() {OccurrenceID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetAllOccurrencesBelow(ByVal asyncResult As System.IAsyncResult) As DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Any exception from the request is rethrown on this call rather than at the Begin
            ' step.
            Return CType(results(0),DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetAllOccurrencesBelowAsync(ByVal OccurrenceID As Integer)
            ' Nothing as user state means a second overlapping call through this overload is
            ' rejected while the first is pending.
            Me.GetAllOccurrencesBelowAsync(OccurrenceID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetAllOccurrencesBelowAsync(ByVal OccurrenceID As Integer, ByVal userState As Object)
            ' Reuses one delegate for all event-based calls of this operation after the first.
            If (Me.GetAllOccurrencesBelowOperationCompleted Is Nothing) Then
                Me.GetAllOccurrencesBelowOperationCompleted = AddressOf Me.OnGetAllOccurrencesBelowOperationCompleted
            End If
            ' Returns immediately; the handler below runs when the reply or an error arrives.
            Me.InvokeAsync("GetAllOccurrencesBelow", New Object() {OccurrenceID}, Me.GetAllOccurrencesBelowOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAllOccurrencesBelowOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAllOccurrencesBelowCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps Results, Error, Cancelled and UserState so subscribers can tell which call
                ' finished by its UserState.
                RaiseEvent GetAllOccurrencesBelowCompleted(Me, New GetAllOccurrencesBelowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetValidVendorStamps", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetValidVendorStamps() As String
            ' No parameters, so an empty array is sent; Invoke blocks and throws on failure.
            Dim results() As Object = Me.Invoke("GetValidVendorStamps", New Object(-1) {})
            ' The reply is cast to String; a Nothing element stays Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetValidVendorStamps(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking start; asyncState is handed back through the IAsyncResult for the
            ' callback's use.
            Return Me.BeginInvoke("GetValidVendorStamps", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetValidVendorStamps(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Result of a call started by BeginGetValidVendorStamps; the same IAsyncResult must be
            ' passed in.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetValidVendorStampsAsync()
            ' Forwards to the user-state overload with Nothing.
            Me.GetValidVendorStampsAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetValidVendorStampsAsync(ByVal userState As Object)
            If (Me.GetValidVendorStampsOperationCompleted Is Nothing) Then
                Me.GetValidVendorStampsOperationCompleted = AddressOf Me.OnGetValidVendorStampsOperationCompleted
            End If
            ' Completion is reported only through the event; nothing is returned here.
            Me.InvokeAsync("GetValidVendorStamps", New Object(-1) {}, Me.GetValidVendorStampsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetValidVendorStampsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetValidVendorStampsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The string reply reaches subscribers inside Results when Error is Nothing.
                RaiseEvent GetValidVendorStampsCompleted(Me, New GetValidVendorStampsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveOnlineProfiles", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveOnlineProfiles(ByVal ds As DataSet) As String
            ' The DataSet argument is serialized into the request body, so the whole DataSet and
            ' its contents travel to the service on each call.
            Dim results() As Object = Me.Invoke("SaveOnlineProfiles", New Object() {ds})
            ' The reply is a string returned unchanged; its content is defined by the service, not
            ' checked here.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveOnlineProfiles(ByVal ds As DataSet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The DataSet is held in the argument array until the request is written, so changes
            ' made to it after this call, before sending, may be included.
            Return Me.BeginInvoke("SaveOnlineProfiles", New Object() {ds}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveOnlineProfiles(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Rethrows any failure of the save request started by BeginSaveOnlineProfiles.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveOnlineProfilesAsync(ByVal ds As DataSet)
            ' Forwards with Nothing as user state.
            Me.SaveOnlineProfilesAsync(ds, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveOnlineProfilesAsync(ByVal ds As DataSet, ByVal userState As Object)
            If (Me.SaveOnlineProfilesOperationCompleted Is Nothing) Then
                Me.SaveOnlineProfilesOperationCompleted = AddressOf Me.OnSaveOnlineProfilesOperationCompleted
            End If
            ' Sends the DataSet asynchronously; success or failure is known only when
            ' SaveOnlineProfilesCompleted is raised.
            Me.InvokeAsync("SaveOnlineProfiles", New Object() {ds}, Me.SaveOnlineProfilesOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveOnlineProfilesOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveOnlineProfilesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Subscribers should check Error before using the result string, since a failed
                ' save supplies an exception rather than a reply.
                RaiseEvent SaveOnlineProfilesCompleted(Me, New SaveOnlineProfilesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetOnlineProfiles", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetOnlineProfiles(ByVal VendorID As String) As String
            ' VendorID is sent as a string element; the profiles come back as a single string
            ' rather than a DataSet.
            Dim results() As Object = Me.Invoke("GetOnlineProfiles", New Object() {VendorID})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetOnlineProfiles(ByVal VendorID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same single argument as the blocking form, under the GetOnlineProfiles metadata.
            Return Me.BeginInvoke("GetOnlineProfiles", New Object() {VendorID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetOnlineProfiles(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the string reply or rethrows the request's error.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetOnlineProfilesAsync(ByVal VendorID As String)
            ' Forwards with Nothing as user state.
            Me.GetOnlineProfilesAsync(VendorID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetOnlineProfilesAsync(ByVal VendorID As String, ByVal userState As Object)
            If (Me.GetOnlineProfilesOperationCompleted Is Nothing) Then
                Me.GetOnlineProfilesOperationCompleted = AddressOf Me.OnGetOnlineProfilesOperationCompleted
            End If
            ' Starts the lookup; the result arrives through GetOnlineProfilesCompleted.
            Me.InvokeAsync("GetOnlineProfiles", New Object() {VendorID}, Me.GetOnlineProfilesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetOnlineProfilesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetOnlineProfilesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The profiles string travels in Results, wrapped in the typed arguments.
                RaiseEvent GetOnlineProfilesCompleted(Me, New GetOnlineProfilesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetOnlineProfilesByUsername", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetOnlineProfilesByUsername(ByVal userName As String) As String
            ' Same reply shape as GetOnlineProfiles, but the lookup key sent is a user name rather
            ' than a vendor ID.
            Dim results() As Object = Me.Invoke("GetOnlineProfilesByUsername", New Object() {userName})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetOnlineProfilesByUsername(ByVal userName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the lookup by user name without blocking.
            Return Me.BeginInvoke("GetOnlineProfilesByUsername", New Object() {userName}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetOnlineProfilesByUsername(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the string reply or rethrows the request's error.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetOnlineProfilesByUsernameAsync(ByVal userName As String)
            ' Forwards with Nothing as user state.
            Me.GetOnlineProfilesByUsernameAsync(userName, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetOnlineProfilesByUsernameAsync(ByVal userName As String, ByVal userState As Object)
            If (Me.GetOnlineProfilesByUsernameOperationCompleted Is Nothing) Then
                Me.GetOnlineProfilesByUsernameOperationCompleted = AddressOf Me.OnGetOnlineProfilesByUsernameOperationCompleted
            End If
            ' Starts the lookup; the result arrives through GetOnlineProfilesByUsernameCompleted.
            Me.InvokeAsync("GetOnlineProfilesByUsername", New Object() {userName}, Me.GetOnlineProfilesByUsernameOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetOnlineProfilesByUsernameOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetOnlineProfilesByUsernameCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetOnlineProfilesByUsernameCompleted(Me, New GetOnlineProfilesByUsernameCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetNextPVendorID", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetNextPVendorID() As String
            ' Takes no arguments; the ID is produced by the service and returned as a string.
            Dim results() As Object = Me.Invoke("GetNextPVendorID", New Object(-1) {})
            ' A Nothing element stays Nothing after the cast, so callers cannot assume an ID was
            ' returned.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetNextPVendorID(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking start of the same request.
            Return Me.BeginInvoke("GetNextPVendorID", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetNextPVendorID(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the ID string or rethrows the request's error.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetNextPVendorIDAsync()
            ' Forwards with Nothing as user state.
            Me.GetNextPVendorIDAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetNextPVendorIDAsync(ByVal userState As Object)
            If (Me.GetNextPVendorIDOperationCompleted Is Nothing) Then
                Me.GetNextPVendorIDOperationCompleted = AddressOf Me.OnGetNextPVendorIDOperationCompleted
            End If
            ' The ID arrives later through GetNextPVendorIDCompleted.
            Me.InvokeAsync("GetNextPVendorID", New Object(-1) {}, Me.GetNextPVendorIDOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetNextPVendorIDOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetNextPVendorIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The ID string travels inside Results.
                RaiseEvent GetNextPVendorIDCompleted(Me, New GetNextPVendorIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SavePVendor", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Sub SavePVendor(ByVal VendorID As String, ByVal TradeName As String)
            ' As a Sub, the reply array from Invoke is discarded; the call still blocks, and a
            ' thrown exception is the only sign that the save failed.
            Me.Invoke("SavePVendor", New Object() {VendorID, TradeName})
        End Sub
        
        '''<remarks/>
        Public Function BeginSavePVendor(ByVal VendorID As String, ByVal TradeName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The two strings go in the same order as SavePVendor's parameters, VendorID then
            ' TradeName.
            Return Me.BeginInvoke("SavePVendor", New Object() {VendorID, TradeName}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Sub EndSavePVendor(ByVal asyncResult As System.IAsyncResult)
            ' Called only to finish the request and rethrow any error, since there is no value to
            ' return.
            Me.EndInvoke(asyncResult)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SavePVendorAsync(ByVal VendorID As String, ByVal TradeName As String)
            ' Forwards with Nothing as user state.
            Me.SavePVendorAsync(VendorID, TradeName, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SavePVendorAsync(ByVal VendorID As String, ByVal TradeName As String, ByVal userState As Object)
            If (Me.SavePVendorOperationCompleted Is Nothing) Then
                Me.SavePVendorOperationCompleted = AddressOf Me.OnSavePVendorOperationCompleted
            End If
            ' Starts the save; its outcome is reported only through SavePVendorCompleted.
            Me.InvokeAsync("SavePVendor", New Object() {VendorID, TradeName}, Me.SavePVendorOperationCompleted, userState)
        End Sub
        
        Private Sub OnSavePVendorOperationCompleted(ByVal arg As Object)
            If (Not (Me.SavePVendorCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' With no return value, the plain AsyncCompletedEventArgs is raised with only
                ' Error, Cancelled and UserState; success means Error is Nothing and Cancelled is
                ' False.
                RaiseEvent SavePVendorCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/HasAppVendorRecord", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function HasAppVendorRecord(ByVal VendorID As String, ByVal OccurenceID As Integer) As Boolean
            ' The parameter name OccurenceID is used as spelled; VendorID and the boxed integer
            ' are sent in that order.
            Dim results() As Object = Me.Invoke("HasAppVendorRecord", New Object() {VendorID, OccurenceID})
            ' CType of a boxed Boolean unboxes it; a Nothing element would become False in VB
            ' rather than throw, which callers could not tell from a real False.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Function BeginHasAppVendorRecord(ByVal VendorID As String, ByVal OccurenceID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same two arguments, same order, as the blocking form.
            Return Me.BeginInvoke("HasAppVendorRecord", New Object() {VendorID, OccurenceID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndHasAppVendorRecord(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the Boolean reply or rethrows the request's error; the same Nothing-to-False
            ' conversion applies.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub HasAppVendorRecordAsync(ByVal VendorID As String, ByVal OccurenceID As Integer)
            ' Forwards with Nothing as user state.
            Me.HasAppVendorRecordAsync(VendorID, OccurenceID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub HasAppVendorRecordAsync(ByVal VendorID As String, ByVal OccurenceID As Integer, ByVal userState As Object)
            If (Me.HasAppVendorRecordOperationCompleted Is Nothing) Then
                Me.HasAppVendorRecordOperationCompleted = AddressOf Me.OnHasAppVendorRecordOperationCompleted
            End If
            ' Starts the check; the answer arrives through HasAppVendorRecordCompleted.
            Me.InvokeAsync("HasAppVendorRecord", New Object() {VendorID, OccurenceID}, Me.HasAppVendorRecordOperationCompleted, userState)
        End Sub
        
        Private Sub OnHasAppVendorRecordOperationCompleted(ByVal arg As Object)
            If (Not (Me.HasAppVendorRecordCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Boolean travels in Results, wrapped in the typed arguments.
                RaiseEvent HasAppVendorRecordCompleted(Me, New HasAppVendorRecordCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/TransmitEBTVendorFile", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function TransmitEBTVendorFile() As String
            ' Takes no arguments and blocks until the service replies; failures surface as
            ' exceptions from Invoke.
            Dim results() As Object = Me.Invoke("TransmitEBTVendorFile", New Object(-1) {})
            ' The reply string is returned unchanged for the caller to interpret.
            Return CType(results(0),String)
        End Function
        
    End Class
    
End Namespace
