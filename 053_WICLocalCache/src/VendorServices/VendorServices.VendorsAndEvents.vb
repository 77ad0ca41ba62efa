' Client-side SOAP proxy calls to a remote vendor service covering vendor lists, vendor events and
' follow-up activities, redeemed food instruments, vendor stamps and program lists. Each operation
' comes in up to three forms: a blocking call through Invoke, a Begin/End pair over BeginInvoke
' and EndInvoke, and an event-based Async overload that goes through InvokeAsync to a private
' completion handler, which raises a Completed event. All forms of one operation must use the same
' operation name string and the same argument order. The Async forms of each operation share one
' completion delegate, created the first time it is needed. The shown synchronous and End methods
' return a String taken from the first slot of the results array; the save operation returns
' nothing. Option Strict Off permits late binding and implicit narrowing, but every result here is
' still converted explicitly with CType.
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
        ''' Starts GetClosingFollowupActivity without blocking. The operation takes no arguments, so
        ''' an empty Object array (upper bound -1 gives zero elements) is sent. userState comes back
        ''' unchanged in the completion event arguments, which lets a caller tell overlapping calls
        ''' apart.
        ''' </summary>
        Public Overloads Sub GetClosingFollowupActivityAsync(ByVal userState As Object)
            ' The completion delegate is created once and then kept, so repeated calls reuse one
            ' instance instead of allocating a new delegate each time. The check sits before
            ' InvokeAsync so that InvokeAsync always receives the handler below.
            If (Me.GetClosingFollowupActivityOperationCompleted Is Nothing) Then
                Me.GetClosingFollowupActivityOperationCompleted = AddressOf Me.OnGetClosingFollowupActivityOperationCompleted
            End If
            ' InvokeAsync returns at once. When the response, an error or a cancellation arrives,
            ' the base class calls the delegate with an InvokeCompletedEventArgs, posted through
            ' the synchronization context captured when the call started, which is the UI thread
            ' in a forms application.
            Me.InvokeAsync("GetClosingFollowupActivity", New Object(-1) {}, Me.GetClosingFollowupActivityOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Bridges the untyped base-class callback to the public
        ''' GetClosingFollowupActivityCompleted event.
        ''' </summary>
        Private Sub OnGetClosingFollowupActivityOperationCompleted(ByVal arg As Object)
            ' GetClosingFollowupActivityCompletedEvent is the hidden backing field Visual Basic
            ' creates for the event. It is Nothing while no handler is attached, and in that case
            ' the finished result is dropped without raising anything.
            If (Not (Me.GetClosingFollowupActivityCompletedEvent) Is Nothing) Then
                ' The cast holds because InvokeAsync hands this callback an
                ' InvokeCompletedEventArgs. Any other argument type would throw
                ' InvalidCastException here.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are forwarded unchanged. When Error is
                ' set or Cancelled is True, Results holds no usable return value, so handlers must
                ' check those two first.
                RaiseEvent GetClosingFollowupActivityCompleted(Me, New GetClosingFollowupActivityCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveClosingFollowupActivity", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtension()>  _
        Public Overloads Sub SaveClosingFollowupActivity(ByVal dsActivities As System.Data.DataSet)
            ' Blocks until the server replies. The first argument must match this method's own
            ' name, because the base class looks the method up by that name to read its SOAP
            ' attributes. The single DataSet becomes the wrapped request body. A SOAP fault from
            ' the server is thrown from here as a SoapException. The result array is ignored
            ' because the operation has no return value.
            Me.Invoke("SaveClosingFollowupActivity", New Object() {dsActivities})
        End Sub
        
        '''<remarks/>
        Public Function BeginSaveClosingFollowupActivity(ByVal dsActivities As System.Data.DataSet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same request without blocking and returns an IAsyncResult. callback runs
            ' when the request finishes, and asyncState is exposed on the result.
            ' EndSaveClosingFollowupActivity must then be called with this IAsyncResult to
            ' complete the call.
            Return Me.BeginInvoke("SaveClosingFollowupActivity", New Object() {dsActivities}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Sub EndSaveClosingFollowupActivity(ByVal asyncResult As System.IAsyncResult)
            ' Waits if the request is still running and rethrows any exception it raised. Never
            ' calling this method leaves server errors unseen.
            Me.EndInvoke(asyncResult)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveClosingFollowupActivityAsync(ByVal dsActivities As System.Data.DataSet)
            ' Passes Nothing as userState, so the completion event reports Nothing in UserState
            ' and this call cannot be told apart from other pending calls by its state.
            Me.SaveClosingFollowupActivityAsync(dsActivities, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveClosingFollowupActivityAsync(ByVal dsActivities As System.Data.DataSet, ByVal userState As Object)
            ' Same one-time delegate setup as the other Async methods; each operation keeps its
            ' own delegate field.
            If (Me.SaveClosingFollowupActivityOperationCompleted Is Nothing) Then
                Me.SaveClosingFollowupActivityOperationCompleted = AddressOf Me.OnSaveClosingFollowupActivityOperationCompleted
            End If
            ' The DataSet goes into a one-element array at the same position as in the synchronous
            ' form, so both paths produce the same request.
            Me.InvokeAsync("SaveClosingFollowupActivity", New Object() {dsActivities}, Me.SaveClosingFollowupActivityOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for the save. Because the operation has no return value, it builds a
        ''' plain AsyncCompletedEventArgs.
        ''' </summary>
        Private Sub OnSaveClosingFollowupActivityOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveClosingFollowupActivityCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' invokeArgs.Results is not passed on. Handlers learn only whether the save failed
                ' (Error) or was cancelled (Cancelled).
                RaiseEvent SaveClosingFollowupActivityCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetRedeemedFoodInstrumentsByVendor",  _
             RequestNamespace:="http://Localhost/Wic.Services/VendorServices",  _
             ResponseNamespace:="http://Localhost/Wic.Services/VendorServices",  _
             Use:=System.Web.Services.Description.SoapBindingUse.Literal,  _
             ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtension()>  _
        Public Function GetRedeemedFoodInstrumentsByVendor(ByVal vendorID As String, ByVal dateStart As String, ByVal dateEnd As String) As String
            ' The argument order vendorID, dateStart, dateEnd must follow the method signature,
            ' because values are matched to parameters by position. The dates travel as strings,
            ' so they arrive in whatever format the caller passes; nothing here parses or checks
            ' them.
            Dim results() As Object = Me.Invoke("GetRedeemedFoodInstrumentsByVendor", New Object() {vendorID, dateStart, dateEnd})
            ' Invoke puts the return value in slot 0, with any out parameters after it. CType to
            ' String gives Nothing when the response carries a null value, so callers should be
            ' ready for Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetRedeemedFoodInstrumentsByVendor(ByVal vendorID As String, ByVal dateStart As String, ByVal dateEnd As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same three-value array as the blocking form. The matching End method must receive
            ' the returned IAsyncResult.
            Return Me.BeginInvoke("GetRedeemedFoodInstrumentsByVendor", New Object() {vendorID, dateStart, dateEnd}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetRedeemedFoodInstrumentsByVendor(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits for completion and rethrows a SOAP fault or transport error here
            ' rather than in BeginGetRedeemedFoodInstrumentsByVendor.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Reads the return value from slot 0, as in the blocking form.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetRedeemedFoodInstrumentsByVendorAsync(ByVal vendorID As String, ByVal dateStart As String, ByVal dateEnd As String)
            ' Forwards all three values with Nothing as userState.
            Me.GetRedeemedFoodInstrumentsByVendorAsync(vendorID, dateStart, dateEnd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetRedeemedFoodInstrumentsByVendorAsync(ByVal vendorID As String, ByVal dateStart As String, ByVal dateEnd As String, ByVal userState As Object)
            ' The delegate is created only when this field is still Nothing and is reused after
            ' that.
            If (Me.GetRedeemedFoodInstrumentsByVendorOperationCompleted Is Nothing) Then
                Me.GetRedeemedFoodInstrumentsByVendorOperationCompleted = AddressOf Me.OnGetRedeemedFoodInstrumentsByVendorOperationCompleted
            End If
            ' Starts the request. The result arrives later through
            ' OnGetRedeemedFoodInstrumentsByVendorOperationCompleted, not as a return value.
            Me.InvokeAsync("GetRedeemedFoodInstrumentsByVendor", New Object() {vendorID, dateStart, dateEnd}, Me.GetRedeemedFoodInstrumentsByVendorOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the base-class callback into the typed GetRedeemedFoodInstrumentsByVendorCompleted
        ''' event.
        ''' </summary>
        Private Sub OnGetRedeemedFoodInstrumentsByVendorOperationCompleted(ByVal arg As Object)
            ' Raises nothing when no handler is subscribed to the event's backing field.
            If (Not (Me.GetRedeemedFoodInstrumentsByVendorCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The whole Results array is handed to the typed event arguments, which read the
                ' returned string from it.
                RaiseEvent GetRedeemedFoodInstrumentsByVendorCompleted(Me, New GetRedeemedFoodInstrumentsByVendorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorEvents",  _
             RequestNamespace:="http://Localhost/Wic.Services/VendorServices",  _
             ResponseNamespace:="http://Localhost/Wic.Services/VendorServices",  _
             Use:=System.Web.Services.Description.SoapBindingUse.Literal,  _
             ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtension()>  _
        Public Function GetVendorEvents(ByVal VendorId As String) As String
            ' Sends VendorId as the only wrapped parameter. The returned string comes back as
            ' received, with no parsing on this side.
            Dim results() As Object = Me.Invoke("GetVendorEvents", New Object() {VendorId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetVendorEvents(ByVal VendorId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Pairs with EndGetVendorEvents. The IAsyncResult returned here is the only handle for
            ' collecting the result.
            Return Me.BeginInvoke("GetVendorEvents", New Object() {VendorId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetVendorEvents(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks if the call has not finished yet. Exceptions from the request appear here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetVendorEventsAsync(ByVal VendorId As String)
            ' Overload without state; UserState will be Nothing in the completion event.
            Me.GetVendorEventsAsync(VendorId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetVendorEventsAsync(ByVal VendorId As String, ByVal userState As Object)
            ' The completion delegate is cached so that many calls share one instance.
            If (Me.GetVendorEventsOperationCompleted Is Nothing) Then
                Me.GetVendorEventsOperationCompleted = AddressOf Me.OnGetVendorEventsOperationCompleted
            End If
            ' VendorId travels in a one-element array, in the same position as in GetVendorEvents.
            Me.InvokeAsync("GetVendorEvents", New Object() {VendorId}, Me.GetVendorEventsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetVendorEventsOperationCompleted(ByVal arg As Object)
            ' The typed event is raised only when at least one handler is attached.
            If (Not (Me.GetVendorEventsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the raw results together with the error, cancel flag and caller state.
                RaiseEvent GetVendorEventsCompleted(Me, New GetVendorEventsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendors",  _
             RequestNamespace:="http://Localhost/Wic.Services/VendorServices",  _
             ResponseNamespace:="http://Localhost/Wic.Services/VendorServices",  _
             Use:=System.Web.Services.Description.SoapBindingUse.Literal,  _
             ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtension()>  _
        Public Function GetVendors(ByVal selectedVendorIds As String) As String
            ' selectedVendorIds is passed through as one string. Any list format inside it is left
            ' to the caller and the server; this proxy does not split or check it.
            Dim results() As Object = Me.Invoke("GetVendors", New Object() {selectedVendorIds})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetVendors(ByVal selectedVendorIds As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Asynchronous start with the same single-string argument. Finish it with
            ' EndGetVendors.
            Return Me.BeginInvoke("GetVendors", New Object() {selectedVendorIds}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetVendors(ByVal asyncResult As System.IAsyncResult) As String
            ' Completes the call started by BeginGetVendors and returns slot 0 as a String, or
            ' Nothing for a null value.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetVendorsAsync(ByVal selectedVendorIds As String)
            ' Forwards selectedVendorIds with Nothing as userState.
            Me.GetVendorsAsync(selectedVendorIds, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetVendorsAsync(ByVal selectedVendorIds As String, ByVal userState As Object)
            ' The delegate for GetVendors completion is created on first use only.
            If (Me.GetVendorsOperationCompleted Is Nothing) Then
                Me.GetVendorsOperationCompleted = AddressOf Me.OnGetVendorsOperationCompleted
            End If
            ' The call is queued through the base class, and completion is reported on the
            ' captured synchronization context.
            Me.InvokeAsync("GetVendors", New Object() {selectedVendorIds}, Me.GetVendorsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetVendorsOperationCompleted(ByVal arg As Object)
            ' No subscriber means no event and no error; the result is simply discarded.
            If (Not (Me.GetVendorsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the results in GetVendorsCompletedEventArgs for handlers of
                ' GetVendorsCompleted.
                RaiseEvent GetVendorsCompleted(Me, New GetVendorsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorsForComboBox",  _
             RequestNamespace:="http://Localhost/Wic.Services/VendorServices",  _
             ResponseNamespace:="http://Localhost/Wic.Services/VendorServices",  _
             Use:=System.Web.Services.Description.SoapBindingUse.Literal,  _
             ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtension()>  _
        Public Function GetVendorsForComboBox() As String
            ' No arguments, so an empty array is sent. The string that comes back is returned as
            ' received.
            Dim results() As Object = Me.Invoke("GetVendorsForComboBox", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetVendorsForComboBox(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin form also sends the empty argument array. Only the callback and asyncState
            ' are added.
            Return Me.BeginInvoke("GetVendorsForComboBox", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetVendorsForComboBox(ByVal asyncResult As System.IAsyncResult) As String
            ' Retrieves the finished result; calling it twice with the same IAsyncResult is not
            ' supported by the base pattern.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetVendorsForComboBoxAsync()
            ' State-free overload that delegates to the userState version.
            Me.GetVendorsForComboBoxAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetVendorsForComboBoxAsync(ByVal userState As Object)
            ' Lazy, one-time creation of the completion callback, as in the other operations.
            If (Me.GetVendorsForComboBoxOperationCompleted Is Nothing) Then
                Me.GetVendorsForComboBoxOperationCompleted = AddressOf Me.OnGetVendorsForComboBoxOperationCompleted
            End If
            ' The operation name string must match the blocking method's name so both paths use
            ' the same SOAP description.
            Me.InvokeAsync("GetVendorsForComboBox", New Object(-1) {}, Me.GetVendorsForComboBoxOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetVendorsForComboBoxOperationCompleted(ByVal arg As Object)
            ' Raises GetVendorsForComboBoxCompleted only when there is a handler to receive it.
            If (Not (Me.GetVendorsForComboBoxCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled travel with the results, so one handler sees both successful
                ' and failed calls.
                RaiseEvent GetVendorsForComboBoxCompleted(Me, New GetVendorsForComboBoxCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorsForComboBoxEnrolledAndTerminated",  _
             RequestNamespace:="http://Localhost/Wic.Services/VendorServices",  _
             ResponseNamespace:="http://Localhost/Wic.Services/VendorServices",  _
             Use:=System.Web.Services.Description.SoapBindingUse.Literal,  _
             ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtension()>  _
        Public Function GetVendorsForComboBoxEnrolledAndTerminated() As String
            ' Sends no arguments and returns the string in the first results slot.
            Dim results() As Object = Me.Invoke("GetVendorsForComboBoxEnrolledAndTerminated", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetVendorsForComboBoxEnrolledAndTerminated(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form; the caller must keep the IAsyncResult for the End call.
            Return Me.BeginInvoke("GetVendorsForComboBoxEnrolledAndTerminated", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetVendorsForComboBoxEnrolledAndTerminated(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any error from the remote call, then returns slot 0 as a String.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetVendorsForComboBoxEnrolledAndTerminatedAsync()
            ' Starts the call with Nothing as userState.
            Me.GetVendorsForComboBoxEnrolledAndTerminatedAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetVendorsForComboBoxEnrolledAndTerminatedAsync(ByVal userState As Object)
            ' Reuses the cached completion delegate once it exists.
            If (Me.GetVendorsForComboBoxEnrolledAndTerminatedOperationCompleted Is Nothing) Then
                Me.GetVendorsForComboBoxEnrolledAndTerminatedOperationCompleted = AddressOf Me.OnGetVendorsForComboBoxEnrolledAndTerminatedOperationCompleted
            End If
            ' An empty argument array, an operation name matching the blocking method, and the
            ' cached delegate make up the asynchronous request.
            Me.InvokeAsync("GetVendorsForComboBoxEnrolledAndTerminated", New Object(-1) {}, Me.GetVendorsForComboBoxEnrolledAndTerminatedOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetVendorsForComboBoxEnrolledAndTerminatedOperationCompleted(ByVal arg As Object)
            ' Guards against raising an event that has no handlers.
            If (Not (Me.GetVendorsForComboBoxEnrolledAndTerminatedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed event arguments carry the results array for handlers of
                ' GetVendorsForComboBoxEnrolledAndTerminatedCompleted.
                RaiseEvent GetVendorsForComboBoxEnrolledAndTerminatedCompleted(Me, New GetVendorsForComboBoxEnrolledAndTerminatedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetFollowupActivity",  _
             RequestNamespace:="http://Localhost/Wic.Services/VendorServices",  _
             ResponseNamespace:="http://Localhost/Wic.Services/VendorServices",  _
             Use:=System.Web.Services.Description.SoapBindingUse.Literal,  _
             ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtension()>  _
        Public Function GetFollowupActivity(ByVal FollowupActivityId As Integer) As String
            ' The Integer is boxed into the Object array and serialized as an XML integer. For
            ' example, FollowupActivityId 7 travels as the single wrapped value 7.
            Dim results() As Object = Me.Invoke("GetFollowupActivity", New Object() {FollowupActivityId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetFollowupActivity(ByVal FollowupActivityId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same boxed Integer argument, sent without blocking.
            Return Me.BeginInvoke("GetFollowupActivity", New Object() {FollowupActivityId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetFollowupActivity(ByVal asyncResult As System.IAsyncResult) As String
            ' Ends the asynchronous GetFollowupActivity call and returns its string result.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetFollowupActivityAsync(ByVal FollowupActivityId As Integer)
            ' Forwards FollowupActivityId with Nothing as userState.
            Me.GetFollowupActivityAsync(FollowupActivityId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetFollowupActivityAsync(ByVal FollowupActivityId As Integer, ByVal userState As Object)
            ' The completion delegate for this operation is built once and stored.
            If (Me.GetFollowupActivityOperationCompleted Is Nothing) Then
                Me.GetFollowupActivityOperationCompleted = AddressOf Me.OnGetFollowupActivityOperationCompleted
            End If
            ' The Integer id takes the same array position as in the blocking form.
            Me.InvokeAsync("GetFollowupActivity", New Object() {FollowupActivityId}, Me.GetFollowupActivityOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetFollowupActivityOperationCompleted(ByVal arg As Object)
            ' No event is raised while nothing is subscribed to it.
            If (Not (Me.GetFollowupActivityCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the results, error, cancellation flag and caller state to the typed
                ' event.
                RaiseEvent GetFollowupActivityCompleted(Me, New GetFollowupActivityCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/DeleteEventFollowup",  _
             RequestNamespace:="http://Localhost/Wic.Services/VendorServices",  _
             ResponseNamespace:="http://Localhost/Wic.Services/VendorServices",  _
             Use:=System.Web.Services.Description.SoapBindingUse.Literal,  _
             ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtension()>  _
        Public Function DeleteEventFollowup(ByVal selectedNodeId As Integer, ByVal isEvent As Boolean, ByVal isParentEvent As Boolean, ByVal parentNodeId As Integer) As String
            ' The four values are matched to parameters by position, so their order in the array
            ' must match the signature exactly. For example, DeleteEventFollowup(42, True, False,
            ' 0) sends 42, True, False and 0 in that order. Which record is removed, and what the
            ' two flags change, depends entirely on the server; this method only sends the values
            ' and returns its string reply.
            Dim results() As Object = Me.Invoke("DeleteEventFollowup", New Object() {selectedNodeId, isEvent, isParentEvent, parentNodeId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDeleteEventFollowup(ByVal selectedNodeId As Integer, ByVal isEvent As Boolean, ByVal isParentEvent As Boolean, ByVal parentNodeId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin form must keep the same four-value order as the blocking form, or the
            ' server would read the values into the wrong parameters.
            Return Me.BeginInvoke("DeleteEventFollowup", New Object() {selectedNodeId, isEvent, isParentEvent, parentNodeId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDeleteEventFollowup(ByVal asyncResult As System.IAsyncResult) As String
            ' Collects the reply from the asynchronous delete and surfaces any failure as an
            ' exception.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteEventFollowupAsync(ByVal selectedNodeId As Integer, ByVal isEvent As Boolean, ByVal isParentEvent As Boolean, ByVal parentNodeId As Integer)
            ' Passes all four values on, with Nothing as userState.
            Me.DeleteEventFollowupAsync(selectedNodeId, isEvent, isParentEvent, parentNodeId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteEventFollowupAsync(ByVal selectedNodeId As Integer, ByVal isEvent As Boolean, ByVal isParentEvent As Boolean, ByVal parentNodeId As Integer, ByVal userState As Object)
            ' One cached delegate serves every asynchronous delete issued by this proxy instance.
            If (Me.DeleteEventFollowupOperationCompleted Is Nothing) Then
                Me.DeleteEventFollowupOperationCompleted = AddressOf Me.OnDeleteEventFollowupOperationCompleted
            End If
            ' Same four-value array, in the same order, as the blocking and Begin forms.
            Me.InvokeAsync("DeleteEventFollowup", New Object() {selectedNodeId, isEvent, isParentEvent, parentNodeId}, Me.DeleteEventFollowupOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteEventFollowupOperationCompleted(ByVal arg As Object)
            ' Skips raising DeleteEventFollowupCompleted when no handler is attached.
            If (Not (Me.DeleteEventFollowupCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers must check Error and Cancelled before using the returned string.
                RaiseEvent DeleteEventFollowupCompleted(Me, New DeleteEventFollowupCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetEvent",  _
             RequestNamespace:="http://Localhost/Wic.Services/VendorServices",  _
             ResponseNamespace:="http://Localhost/Wic.Services/VendorServices",  _
             Use:=System.Web.Services.Description.SoapBindingUse.Literal,  _
             ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtension()>  _
        Public Function GetEvent(ByVal EventId As Integer) As String
            ' EventId is boxed and sent as the only parameter; the reply string is returned
            ' unchanged.
            Dim results() As Object = Me.Invoke("GetEvent", New Object() {EventId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetEvent(ByVal EventId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts GetEvent without blocking; finish it with EndGetEvent.
            Return Me.BeginInvoke("GetEvent", New Object() {EventId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetEvent(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for the result and rethrows any fault raised by the request.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetEventAsync(ByVal EventId As Integer)
            ' Overload that supplies Nothing as userState.
            Me.GetEventAsync(EventId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetEventAsync(ByVal EventId As Integer, ByVal userState As Object)
            ' Creates the GetEvent completion delegate only once.
            If (Me.GetEventOperationCompleted Is Nothing) Then
                Me.GetEventOperationCompleted = AddressOf Me.OnGetEventOperationCompleted
            End If
            ' Queues the request; the result comes through GetEventCompleted.
            Me.InvokeAsync("GetEvent", New Object() {EventId}, Me.GetEventOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetEventOperationCompleted(ByVal arg As Object)
            ' The backing field is Nothing when no handler is attached, and then nothing is
            ' raised.
            If (Not (Me.GetEventCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds GetEventCompletedEventArgs from the base-class results and status.
                RaiseEvent GetEventCompleted(Me, New GetEventCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorStamp",  _
             RequestNamespace:="http://Localhost/Wic.Services/VendorServices",  _
             ResponseNamespace:="http://Localhost/Wic.Services/VendorServices",  _
             Use:=System.Web.Services.Description.SoapBindingUse.Literal,  _
             ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtension()>  _
        Public Function GetVendorStamp(ByVal stampNumber As String) As String
            ' The stamp number is sent as a string, which keeps any leading zeros or letters
            ' exactly as given.
            Dim results() As Object = Me.Invoke("GetVendorStamp", New Object() {stampNumber})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetVendorStamp(ByVal stampNumber As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Asynchronous form of the stamp lookup; it pairs with EndGetVendorStamp.
            Return Me.BeginInvoke("GetVendorStamp", New Object() {stampNumber}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetVendorStamp(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns slot 0 as a String after the call completes, or Nothing for a null value.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetVendorStampAsync(ByVal stampNumber As String)
            ' Forwards stampNumber with Nothing as userState.
            Me.GetVendorStampAsync(stampNumber, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetVendorStampAsync(ByVal stampNumber As String, ByVal userState As Object)
            ' The completion delegate is reused after the first asynchronous stamp lookup.
            If (Me.GetVendorStampOperationCompleted Is Nothing) Then
                Me.GetVendorStampOperationCompleted = AddressOf Me.OnGetVendorStampOperationCompleted
            End If
            ' The single string argument keeps the same position as in the blocking form.
            Me.InvokeAsync("GetVendorStamp", New Object() {stampNumber}, Me.GetVendorStampOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetVendorStampOperationCompleted(ByVal arg As Object)
            ' No subscriber means the completed result is ignored.
            If (Not (Me.GetVendorStampCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Typed event arguments carry the results for GetVendorStampCompleted handlers.
                RaiseEvent GetVendorStampCompleted(Me, New GetVendorStampCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetAvailableWicPrograms",  _
             RequestNamespace:="http://Localhost/Wic.Services/VendorServices",  _
             ResponseNamespace:="http://Localhost/Wic.Services/VendorServices",  _
             Use:=System.Web.Services.Description.SoapBindingUse.Literal,  _
             ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtension()>  _
        Public Function GetAvailableWicPrograms(ByVal onlyActive As Boolean) As String
            ' The Boolean is boxed and serialized as an XML boolean, so True and False arrive as
            ' distinct values for the server to act on.
            Dim results() As Object = Me.Invoke("GetAvailableWicPrograms", New Object() {onlyActive})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetAvailableWicPrograms(ByVal onlyActive As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form carrying the same Boolean. The End method must be given the returned
            ' IAsyncResult.
            Return Me.BeginInvoke("GetAvailableWicPrograms", New Object() {onlyActive}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetAvailableWicPrograms(ByVal asyncResult As System.IAsyncResult) As String
            ' Completes the call and returns the first result slot as a String.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetAvailableWicProgramsAsync(ByVal onlyActive As Boolean)
            ' Forwards onlyActive with Nothing as userState to the overload that also takes a
            ' state object.
            Me.GetAvailableWicProgramsAsync(onlyActive, Nothing)
        End Sub
        
    End Class
    
End Namespace
