' Client-side calls to a vendor SOAP service, each remote operation offered in up to three styles
' that all go through the SoapHttpClientProtocol base class. The blocking style calls Invoke, the
' Begin/End pair uses the IAsyncResult pattern, and the ...Async overloads use the event pattern,
' with a cached callback that turns the base class's InvokeCompletedEventArgs into an
' operation-specific Completed event. Every style passes the operation name plus an object array
' holding the arguments in declared order, then reads element 0 of the reply. All replies are cast
' to String except one, which is cast to DataSet. The SOAP attributes on the blocking methods set
' the action, namespaces and literal wrapped encoding, and the other styles reach that metadata by
' passing the same name string.
Imports Wic.Vendor
Imports System.Web
Imports WIC.ServiceAgents.Common
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization
Imports Wic.Security
Imports Wic.FinancialManagement

Namespace VendorServices 
Partial Public Class VendorServices
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

    '''<remarks/>
    Public Overloads Function BeginGetRedeemedFoodInstrumentsByVendor(ByVal vendorID As String, ByVal dateStart As String, ByVal dateEnd As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' BeginInvoke only starts the request and returns a token at once. The caller gets the
        ' result by passing that token to EndGetRedeemedFoodInstrumentsByVendor. The name string
        ' must exactly match the blocking method that carries this operation's SOAP attributes,
        ' and the arguments go in the fixed order vendorID, dateStart, dateEnd.
        Return Me.BeginInvoke("GetRedeemedFoodInstrumentsByVendor", New Object() {vendorID, dateStart, dateEnd}, callback, asyncState)
    End Function

    '''<remarks/>
    Public Overloads Function EndGetRedeemedFoodInstrumentsByVendor(ByVal asyncResult As System.IAsyncResult) As String
        ' EndInvoke waits if the reply has not arrived yet. It rethrows any fault or transport
        ' error that happened during the call, so exceptions surface here and not in Begin.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' Element 0 of the reply array holds the operation's return value, and any out parameters
        ' would follow it. This operation returns a single string, so only index 0 is read.
        Return CType(results(0), String)
    End Function

    '''<remarks/>
    Public Overloads Sub GetRedeemedFoodInstrumentsByVendorAsync(ByVal vendorID As String, ByVal dateStart As String, ByVal dateEnd As String)
        ' Passing Nothing as userState means the completion event reports UserState as Nothing, so
        ' handlers cannot tell this call apart from other calls made through this overload.
        Me.GetRedeemedFoodInstrumentsByVendorAsync(vendorID, dateStart, dateEnd, Nothing)
    End Sub

    '''<remarks/>
    Public Overloads Sub GetRedeemedFoodInstrumentsByVendorAsync(ByVal vendorID As String, ByVal dateStart As String, ByVal dateEnd As String, ByVal userState As Object)
        ' The delegate is created on the first asynchronous call and kept in the field. Later
        ' calls of this operation reuse the same instance instead of building a new one each time.
        If (Me.GetRedeemedFoodInstrumentsByVendorOperationCompleted Is Nothing) Then
            Me.GetRedeemedFoodInstrumentsByVendorOperationCompleted = AddressOf Me.OnGetRedeemedFoodInstrumentsByVendorOperationCompleted
        End If
        ' InvokeAsync returns immediately. When the reply or an error arrives, the base class
        ' calls the cached delegate with an InvokeCompletedEventArgs, through the synchronization
        ' context captured when the call began, such as the UI thread in a forms client.
        Me.InvokeAsync("GetRedeemedFoodInstrumentsByVendor", New Object() {vendorID, dateStart, dateEnd}, Me.GetRedeemedFoodInstrumentsByVendorOperationCompleted, userState)
    End Sub

    ''' <summary>
    ''' Receives the base-class completion and re-raises it as this operation's typed event. The
    ''' parameter is Object only because the callback delegate type requires it.
    ''' </summary>
    Private Sub OnGetRedeemedFoodInstrumentsByVendorOperationCompleted(ByVal arg As Object)
        ' The hidden backing field that VB keeps for the event is Nothing while no handler is
        ' attached. In that case the outcome, including any error, is dropped and nothing is
        ' raised.
        If (Not (Me.GetRedeemedFoodInstrumentsByVendorCompletedEvent) Is Nothing) Then
            ' InvokeAsync hands its callback an InvokeCompletedEventArgs, so this narrowing cast
            ' matches what the base class supplies.
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Results, Error, Cancelled and UserState are forwarded unchanged. The whole results
            ' array is passed along, with the return value at index 0 as in the End method.
            RaiseEvent GetRedeemedFoodInstrumentsByVendorCompleted(Me, New GetRedeemedFoodInstrumentsByVendorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    '''<remarks/>
    <CompressionSoapExtensionAttribute(), System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorEvents", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetVendorEvents(ByVal VendorId As String) As String
        ' Invoke blocks the calling thread until the response is parsed. A SOAP fault from the
        ' service surfaces as a SoapException and an HTTP failure as a WebException, and neither
        ' is caught here.
        Dim results() As Object = Me.Invoke("GetVendorEvents", New Object() {VendorId})
        ' The single string return value sits at index 0 of the reply array.
        Return CType(results(0), String)
    End Function

    '''<remarks/>
    Public Overloads Function BeginGetVendorEvents(ByVal VendorId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Starts GetVendorEvents without blocking. The one-element array carries VendorId, and the
        ' returned token must later be passed to EndGetVendorEvents.
        Return Me.BeginInvoke("GetVendorEvents", New Object() {VendorId}, callback, asyncState)
    End Function

    '''<remarks/>
    Public Overloads Function EndGetVendorEvents(ByVal asyncResult As System.IAsyncResult) As String
        ' Blocks until the call started by BeginGetVendorEvents finishes, and rethrows any error
        ' recorded while it ran.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    '''<remarks/>
    Public Overloads Sub GetVendorEventsAsync(ByVal VendorId As String)
        ' Forwards with a Nothing user state, so the completion carries no caller token.
        Me.GetVendorEventsAsync(VendorId, Nothing)
    End Sub

    '''<remarks/>
    Public Overloads Sub GetVendorEventsAsync(ByVal VendorId As String, ByVal userState As Object)
        ' The completion delegate is created once per proxy instance, so overlapping
        ' GetVendorEvents calls share it.
        If (Me.GetVendorEventsOperationCompleted Is Nothing) Then
            Me.GetVendorEventsOperationCompleted = AddressOf Me.OnGetVendorEventsOperationCompleted
        End If
        ' The user state travels with the request and comes back in the event args, which lets a
        ' handler match a reply to the call that caused it.
        Me.InvokeAsync("GetVendorEvents", New Object() {VendorId}, Me.GetVendorEventsOperationCompleted, userState)
    End Sub

    Private Sub OnGetVendorEventsOperationCompleted(ByVal arg As Object)
        ' If no handler is subscribed, the finished GetVendorEvents call is silently discarded.
        If (Not (Me.GetVendorEventsCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The event is raised with this proxy as sender, so one handler can serve several
            ' proxy instances.
            RaiseEvent GetVendorEventsCompleted(Me, New GetVendorEventsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendors", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
     CompressionSoapExtensionAttribute()>  _
    Public Function GetVendors(ByVal selectedVendorIds As String) As String
        ' selectedVendorIds is sent as one string without splitting or checking here. How several
        ' IDs are packed into it is left to the caller and the service.
        Dim results() As Object = Me.Invoke("GetVendors", New Object() {selectedVendorIds})
        Return CType(results(0), String)
    End Function

    '''<remarks/>
    Public Overloads Function BeginGetVendors(ByVal selectedVendorIds As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Starts GetVendors in the IAsyncResult style. The callback, if given, runs when the call
        ' completes, and asyncState is returned to it through the token.
        Return Me.BeginInvoke("GetVendors", New Object() {selectedVendorIds}, callback, asyncState)
    End Function

    '''<remarks/>
    Public Overloads Function EndGetVendors(ByVal asyncResult As System.IAsyncResult) As String
        ' Collects the GetVendors reply for the given token, waiting if needed and rethrowing any
        ' failure.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    '''<remarks/>
    Public Overloads Sub GetVendorsAsync(ByVal selectedVendorIds As String)
        ' Forwards to the overload that takes a user state, with Nothing for that state.
        Me.GetVendorsAsync(selectedVendorIds, Nothing)
    End Sub

    '''<remarks/>
    Public Overloads Sub GetVendorsAsync(ByVal selectedVendorIds As String, ByVal userState As Object)
        ' Lazily binds the completion delegate for GetVendors.
        If (Me.GetVendorsOperationCompleted Is Nothing) Then
            Me.GetVendorsOperationCompleted = AddressOf Me.OnGetVendorsOperationCompleted
        End If
        ' Queues GetVendors and returns at once. The outcome arrives only through
        ' GetVendorsCompleted.
        Me.InvokeAsync("GetVendors", New Object() {selectedVendorIds}, Me.GetVendorsOperationCompleted, userState)
    End Sub

    Private Sub OnGetVendorsOperationCompleted(ByVal arg As Object)
        ' Raising is skipped when GetVendorsCompleted has no subscribers.
        If (Not (Me.GetVendorsCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The typed args wrap the raw results array together with the error and cancellation
            ' flags.
            RaiseEvent GetVendorsCompleted(Me, New GetVendorsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorsForComboBox", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
     CompressionSoapExtensionAttribute()>  _
    Public Function GetVendorsForComboBox() As String
        ' New Object(-1) {} declares an upper bound of -1, which gives an array with zero
        ' elements. That matches an operation that takes no parameters and sends an empty request
        ' wrapper.
        Dim results() As Object = Me.Invoke("GetVendorsForComboBox", New Object(-1) {})
        Return CType(results(0), String)
    End Function

    '''<remarks/>
    Public Overloads Function BeginGetVendorsForComboBox(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' The empty argument array is passed here as well, because the asynchronous style must
        ' describe the same parameterless operation.
        Return Me.BeginInvoke("GetVendorsForComboBox", New Object(-1) {}, callback, asyncState)
    End Function

    '''<remarks/>
    Public Overloads Function EndGetVendorsForComboBox(ByVal asyncResult As System.IAsyncResult) As String
        ' The string reply is again taken from index 0 once EndInvoke returns.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    '''<remarks/>
    Public Overloads Sub GetVendorsForComboBoxAsync()
        ' The only argument is the user state, passed here as Nothing.
        Me.GetVendorsForComboBoxAsync(Nothing)
    End Sub

    '''<remarks/>
    Public Overloads Sub GetVendorsForComboBoxAsync(ByVal userState As Object)
        ' Creates and caches the completion delegate for GetVendorsForComboBox on first use.
        If (Me.GetVendorsForComboBoxOperationCompleted Is Nothing) Then
            Me.GetVendorsForComboBoxOperationCompleted = AddressOf Me.OnGetVendorsForComboBoxOperationCompleted
        End If
        ' Sends the parameterless request in the background with the caller's user state attached.
        Me.InvokeAsync("GetVendorsForComboBox", New Object(-1) {}, Me.GetVendorsForComboBoxOperationCompleted, userState)
    End Sub

    Private Sub OnGetVendorsForComboBoxOperationCompleted(ByVal arg As Object)
        ' Returns quietly when nothing listens to GetVendorsForComboBoxCompleted.
        If (Not (Me.GetVendorsForComboBoxCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Forwards the base-class outcome into the typed combo-box event args.
            RaiseEvent GetVendorsForComboBoxCompleted(Me, New GetVendorsForComboBoxCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorsForComboBoxEnrolledAndT" & _
        "erminated", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
     CompressionSoapExtensionAttribute()>  _
    Public Function GetVendorsForComboBoxEnrolledAndTerminated() As String
        ' The action string in the attribute above is split over two source lines with & only for
        ' length, and it joins into one constant. The name passed to Invoke must match this
        ' method's name, not the action text.
        Dim results() As Object = Me.Invoke("GetVendorsForComboBoxEnrolledAndTerminated", New Object(-1) {})
        Return CType(results(0), String)
    End Function

    '''<remarks/>
    Public Overloads Function BeginGetVendorsForComboBoxEnrolledAndTerminated(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Starts the enrolled-and-terminated lookup with an empty argument array and returns a
        ' token for the End method.
        Return Me.BeginInvoke("GetVendorsForComboBoxEnrolledAndTerminated", New Object(-1) {}, callback, asyncState)
    End Function

    '''<remarks/>
    Public Overloads Function EndGetVendorsForComboBoxEnrolledAndTerminated(ByVal asyncResult As System.IAsyncResult) As String
        ' Waits for and unpacks the reply, rethrowing any error raised during the call.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    '''<remarks/>
    Public Overloads Sub GetVendorsForComboBoxEnrolledAndTerminatedAsync()
        ' Starts the call with no user state.
        Me.GetVendorsForComboBoxEnrolledAndTerminatedAsync(Nothing)
    End Sub

    '''<remarks/>
    Public Overloads Sub GetVendorsForComboBoxEnrolledAndTerminatedAsync(ByVal userState As Object)
        ' The delegate is bound once and reused by every later asynchronous call of this
        ' operation.
        If (Me.GetVendorsForComboBoxEnrolledAndTerminatedOperationCompleted Is Nothing) Then
            Me.GetVendorsForComboBoxEnrolledAndTerminatedOperationCompleted = AddressOf Me.OnGetVendorsForComboBoxEnrolledAndTerminatedOperationCompleted
        End If
        ' Queues the request. Its result is delivered only through
        ' GetVendorsForComboBoxEnrolledAndTerminatedCompleted.
        Me.InvokeAsync("GetVendorsForComboBoxEnrolledAndTerminated", New Object(-1) {}, Me.GetVendorsForComboBoxEnrolledAndTerminatedOperationCompleted, userState)
    End Sub

    Private Sub OnGetVendorsForComboBoxEnrolledAndTerminatedOperationCompleted(ByVal arg As Object)
        ' When no handler is attached, the completed call is dropped without raising anything.
        If (Not (Me.GetVendorsForComboBoxEnrolledAndTerminatedCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Results, error, cancellation flag and user state pass into the typed args without
            ' change.
            RaiseEvent GetVendorsForComboBoxEnrolledAndTerminatedCompleted(Me, New GetVendorsForComboBoxEnrolledAndTerminatedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetFollowupActivity", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
     CompressionSoapExtensionAttribute()>  _
    Public Function GetFollowupActivity(ByVal FollowupActivityId As Integer) As String
        ' The Integer argument is boxed into the object array and serialized as an XML integer in
        ' the wrapped request.
        Dim results() As Object = Me.Invoke("GetFollowupActivity", New Object() {FollowupActivityId})
        Return CType(results(0), String)
    End Function

    '''<remarks/>
    Public Overloads Function BeginGetFollowupActivity(ByVal FollowupActivityId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Starts GetFollowupActivity without blocking and passes the one boxed ID.
        Return Me.BeginInvoke("GetFollowupActivity", New Object() {FollowupActivityId}, callback, asyncState)
    End Function

    '''<remarks/>
    Public Overloads Function EndGetFollowupActivity(ByVal asyncResult As System.IAsyncResult) As String
        ' Waits if needed, then returns or rethrows the outcome of the call started by
        ' BeginGetFollowupActivity.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    '''<remarks/>
    Public Overloads Sub GetFollowupActivityAsync(ByVal FollowupActivityId As Integer)
        ' Forwards with Nothing as the user state.
        Me.GetFollowupActivityAsync(FollowupActivityId, Nothing)
    End Sub

    '''<remarks/>
    Public Overloads Sub GetFollowupActivityAsync(ByVal FollowupActivityId As Integer, ByVal userState As Object)
        ' Builds the completion delegate for GetFollowupActivity only once.
        If (Me.GetFollowupActivityOperationCompleted Is Nothing) Then
            Me.GetFollowupActivityOperationCompleted = AddressOf Me.OnGetFollowupActivityOperationCompleted
        End If
        ' Queues the call. The user state comes back unchanged in the completion args.
        Me.InvokeAsync("GetFollowupActivity", New Object() {FollowupActivityId}, Me.GetFollowupActivityOperationCompleted, userState)
    End Sub

    Private Sub OnGetFollowupActivityOperationCompleted(ByVal arg As Object)
        ' No subscriber means no event, and any error from this call is not reported.
        If (Not (Me.GetFollowupActivityCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Wraps the outcome in the typed follow-up activity args.
            RaiseEvent GetFollowupActivityCompleted(Me, New GetFollowupActivityCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    '''<remarks/>
    <CompressionSoapExtensionAttribute(), System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/DeleteEventFollowup", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function DeleteEventFollowup(ByVal selectedNodeId As Integer, ByVal isEvent As Boolean, ByVal isParentEvent As Boolean, ByVal parentNodeId As Integer) As String
        ' The four values go in the order selectedNodeId, isEvent, isParentEvent, parentNodeId.
        ' The two Booleans are adjacent, so swapping them still compiles but sends the wrong
        ' meaning to the service.
        Dim results() As Object = Me.Invoke("DeleteEventFollowup", New Object() {selectedNodeId, isEvent, isParentEvent, parentNodeId})
        ' The outcome of the delete comes back as a string at index 0.
        Return CType(results(0), String)
    End Function

    '''<remarks/>
    Public Overloads Function BeginDeleteEventFollowup(ByVal selectedNodeId As Integer, ByVal isEvent As Boolean, ByVal isParentEvent As Boolean, ByVal parentNodeId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Uses the same four-argument order as the blocking DeleteEventFollowup, so both styles
        ' send identical requests.
        Return Me.BeginInvoke("DeleteEventFollowup", New Object() {selectedNodeId, isEvent, isParentEvent, parentNodeId}, callback, asyncState)
    End Function

    '''<remarks/>
    Public Overloads Function EndDeleteEventFollowup(ByVal asyncResult As System.IAsyncResult) As String
        ' Rethrows here any fault raised by the delete that BeginDeleteEventFollowup started.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    '''<remarks/>
    Public Overloads Sub DeleteEventFollowupAsync(ByVal selectedNodeId As Integer, ByVal isEvent As Boolean, ByVal isParentEvent As Boolean, ByVal parentNodeId As Integer)
        ' Adds Nothing as the fifth argument, the user state, and keeps the other four in order.
        Me.DeleteEventFollowupAsync(selectedNodeId, isEvent, isParentEvent, parentNodeId, Nothing)
    End Sub

    '''<remarks/>
    Public Overloads Sub DeleteEventFollowupAsync(ByVal selectedNodeId As Integer, ByVal isEvent As Boolean, ByVal isParentEvent As Boolean, ByVal parentNodeId As Integer, ByVal userState As Object)
        ' Creates the delete completion delegate on first use.
        If (Me.DeleteEventFollowupOperationCompleted Is Nothing) Then
            Me.DeleteEventFollowupOperationCompleted = AddressOf Me.OnDeleteEventFollowupOperationCompleted
        End If
        ' Queues the delete with its four arguments and returns before the service acts.
        Me.InvokeAsync("DeleteEventFollowup", New Object() {selectedNodeId, isEvent, isParentEvent, parentNodeId}, Me.DeleteEventFollowupOperationCompleted, userState)
    End Sub

    Private Sub OnDeleteEventFollowupOperationCompleted(ByVal arg As Object)
        ' With no handler attached, the delete still runs but its reply is discarded.
        If (Not (Me.DeleteEventFollowupCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Passes the delete outcome, error and cancellation flag to the typed args.
            RaiseEvent DeleteEventFollowupCompleted(Me, New DeleteEventFollowupCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    '''<remarks/>
    <CompressionSoapExtensionAttribute(), System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetEvent", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetEvent(ByVal EventId As Integer) As String
        ' Looks up one event by its integer ID in a blocking call.
        Dim results() As Object = Me.Invoke("GetEvent", New Object() {EventId})
        Return CType(results(0), String)
    End Function

    '''<remarks/>
    Public Overloads Function BeginGetEvent(ByVal EventId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Starts GetEvent in the IAsyncResult style with the ID boxed in a one-element array.
        Return Me.BeginInvoke("GetEvent", New Object() {EventId}, callback, asyncState)
    End Function

    '''<remarks/>
    Public Overloads Function EndGetEvent(ByVal asyncResult As System.IAsyncResult) As String
        ' Returns the string reply for the token that BeginGetEvent produced.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    '''<remarks/>
    Public Overloads Sub GetEventAsync(ByVal EventId As Integer)
        ' Forwards with no user state.
        Me.GetEventAsync(EventId, Nothing)
    End Sub

    '''<remarks/>
    Public Overloads Sub GetEventAsync(ByVal EventId As Integer, ByVal userState As Object)
        ' Binds the GetEvent completion delegate once per proxy.
        If (Me.GetEventOperationCompleted Is Nothing) Then
            Me.GetEventOperationCompleted = AddressOf Me.OnGetEventOperationCompleted
        End If
        ' Queues GetEvent. The reply arrives through GetEventCompleted on the captured context.
        Me.InvokeAsync("GetEvent", New Object() {EventId}, Me.GetEventOperationCompleted, userState)
    End Sub

    Private Sub OnGetEventOperationCompleted(ByVal arg As Object)
        ' The event is skipped when it has no subscribers.
        If (Not (Me.GetEventCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Forwards the GetEvent outcome into its typed args.
            RaiseEvent GetEventCompleted(Me, New GetEventCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    '''<remarks/>
    <CompressionSoapExtensionAttribute(), System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorStamp", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetVendorStamp(ByVal stampNumber As String) As String
        ' stampNumber is sent as a string exactly as given, so any leading zeros reach the service
        ' intact.
        Dim results() As Object = Me.Invoke("GetVendorStamp", New Object() {stampNumber})
        Return CType(results(0), String)
    End Function

    '''<remarks/>
    Public Overloads Function BeginGetVendorStamp(ByVal stampNumber As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Starts the stamp lookup without blocking.
        Return Me.BeginInvoke("GetVendorStamp", New Object() {stampNumber}, callback, asyncState)
    End Function

    '''<remarks/>
    Public Overloads Function EndGetVendorStamp(ByVal asyncResult As System.IAsyncResult) As String
        ' Blocks until the stamp lookup is done and rethrows any error it raised.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    '''<remarks/>
    Public Overloads Sub GetVendorStampAsync(ByVal stampNumber As String)
        ' Passes Nothing as the user state to the full overload.
        Me.GetVendorStampAsync(stampNumber, Nothing)
    End Sub

    '''<remarks/>
    Public Overloads Sub GetVendorStampAsync(ByVal stampNumber As String, ByVal userState As Object)
        ' Caches the stamp completion delegate on first use.
        If (Me.GetVendorStampOperationCompleted Is Nothing) Then
            Me.GetVendorStampOperationCompleted = AddressOf Me.OnGetVendorStampOperationCompleted
        End If
        ' Queues the stamp lookup with the caller's user state attached.
        Me.InvokeAsync("GetVendorStamp", New Object() {stampNumber}, Me.GetVendorStampOperationCompleted, userState)
    End Sub

    Private Sub OnGetVendorStampOperationCompleted(ByVal arg As Object)
        ' Returns without raising when GetVendorStampCompleted has no handlers.
        If (Not (Me.GetVendorStampCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Wraps the stamp reply in its typed args.
            RaiseEvent GetVendorStampCompleted(Me, New GetVendorStampCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetAvailableWicPrograms", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
     CompressionSoapExtensionAttribute()>  _
    Public Function GetAvailableWicPrograms(ByVal onlyActive As Boolean) As String
        ' The onlyActive flag is serialized as an XML Boolean. The service decides how it filters,
        ' and this code only passes the value on.
        Dim results() As Object = Me.Invoke("GetAvailableWicPrograms", New Object() {onlyActive})
        Return CType(results(0), String)
    End Function

    '''<remarks/>
    Public Overloads Function BeginGetAvailableWicPrograms(ByVal onlyActive As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Starts the program lookup with the flag boxed in a one-element array.
        Return Me.BeginInvoke("GetAvailableWicPrograms", New Object() {onlyActive}, callback, asyncState)
    End Function

    '''<remarks/>
    Public Overloads Function EndGetAvailableWicPrograms(ByVal asyncResult As System.IAsyncResult) As String
        ' Returns the program list string, or rethrows the recorded failure.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    '''<remarks/>
    Public Overloads Sub GetAvailableWicProgramsAsync(ByVal onlyActive As Boolean)
        ' Forwards with Nothing as the user state.
        Me.GetAvailableWicProgramsAsync(onlyActive, Nothing)
    End Sub

    '''<remarks/>
    Public Overloads Sub GetAvailableWicProgramsAsync(ByVal onlyActive As Boolean, ByVal userState As Object)
        ' Builds the program-list completion delegate only once.
        If (Me.GetAvailableWicProgramsOperationCompleted Is Nothing) Then
            Me.GetAvailableWicProgramsOperationCompleted = AddressOf Me.OnGetAvailableWicProgramsOperationCompleted
        End If
        ' Queues the program lookup and returns immediately.
        Me.InvokeAsync("GetAvailableWicPrograms", New Object() {onlyActive}, Me.GetAvailableWicProgramsOperationCompleted, userState)
    End Sub

    Private Sub OnGetAvailableWicProgramsOperationCompleted(ByVal arg As Object)
        ' If nobody handles GetAvailableWicProgramsCompleted, the reply is dropped.
        If (Not (Me.GetAvailableWicProgramsCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Forwards the outcome into the typed program-list args.
            RaiseEvent GetAvailableWicProgramsCompleted(Me, New GetAvailableWicProgramsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    '''<remarks/>
    <CompressionSoapExtensionAttribute(), System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetWholesalers", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetWholesalers(ByVal type As Integer) As String
        ' The integer type value is passed through unchecked, so the range of accepted values is
        ' set by the service.
        Dim results() As Object = Me.Invoke("GetWholesalers", New Object() {type})
        Return CType(results(0), String)
    End Function

    '''<remarks/>
    Public Overloads Function BeginGetWholesalers(ByVal type As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Starts the wholesaler lookup in the IAsyncResult style.
        Return Me.BeginInvoke("GetWholesalers", New Object() {type}, callback, asyncState)
    End Function

    '''<remarks/>
    Public Overloads Function EndGetWholesalers(ByVal asyncResult As System.IAsyncResult) As String
        ' Waits for and returns the wholesaler reply for the given token.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    '''<remarks/>
    Public Overloads Sub GetWholesalersAsync(ByVal type As Integer)
        ' Forwards with no user state.
        Me.GetWholesalersAsync(type, Nothing)
    End Sub

    '''<remarks/>
    Public Overloads Sub GetWholesalersAsync(ByVal type As Integer, ByVal userState As Object)
        ' Creates the wholesaler completion delegate on first use.
        If (Me.GetWholesalersOperationCompleted Is Nothing) Then
            Me.GetWholesalersOperationCompleted = AddressOf Me.OnGetWholesalersOperationCompleted
        End If
        ' Queues the wholesaler lookup with the caller's user state.
        Me.InvokeAsync("GetWholesalers", New Object() {type}, Me.GetWholesalersOperationCompleted, userState)
    End Sub

    Private Sub OnGetWholesalersOperationCompleted(ByVal arg As Object)
        ' Skips raising when GetWholesalersCompleted has no handlers.
        If (Not (Me.GetWholesalersCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Wraps the wholesaler outcome in its typed args.
            RaiseEvent GetWholesalersCompleted(Me, New GetWholesalersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    '''<remarks/>
    <CompressionSoapExtensionAttribute(), System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetWholesalerTypesForWholesaler", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetWholesalerTypesForWholesaler(ByVal wholesalerID As Integer) As System.Data.DataSet
        ' Unlike the other operations in this file, the reply is deserialized into a DataSet
        ' rather than a string, so the caller receives tables directly instead of text to parse.
        Dim results() As Object = Me.Invoke("GetWholesalerTypesForWholesaler", New Object() {wholesalerID})
        ' Element 0 is cast to DataSet, which matches the declared return type of this operation.
        Return CType(results(0), System.Data.DataSet)
    End Function

End Class

End Namespace
