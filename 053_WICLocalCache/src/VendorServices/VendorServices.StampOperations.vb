' Acts as a client-side SOAP proxy for a remote vendor and stamp service, exposing each remote
' operation through methods that differ only in how the caller waits for the answer. Each method
' packs its arguments, in parameter order, into an Object array and hands it to the inherited
' SoapHttpClientProtocol plumbing. That plumbing finds the SOAP action, namespaces and extension
' attributes by reading the synchronous method whose name is passed as a string. The blocking
' method returns at once with the answer. The Begin/End pair follows the IAsyncResult pattern,
' where End must get the handle Begin returned. The Async overloads route completion through a
' lazily created delegate field into a private handler that raises a Completed event, and every
' operation returns the String in the first results slot.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace VendorServices
    
    Partial Public Class VendorServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorAgencies", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetVendorAgencies(ByVal vendorId As String) As String
            ' Invoke blocks until the response arrives and returns the return value at index 0,
            ' followed by any ByRef values, which this operation has none of. The string must
            ' match this method's name exactly, because the runtime uses it to look up the method
            ' and its attributes. A SOAP fault surfaces as a SoapException and a transport failure
            ' as a WebException, both thrown to the caller.
            Dim results() As Object = Me.Invoke("GetVendorAgencies", New Object() {vendorId})
            ' If the service returns a nil value, results(0) is Nothing and CType hands Nothing
            ' back rather than throwing, so callers can receive a null string as well as a filled
            ' one.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetVendorAgencies(ByVal vendorId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Passes the synchronous method's name, not its own, so the request is built from the
            ' attributes on GetVendorAgencies. It returns at once, and callback, when not Nothing,
            ' runs once the response is in, normally on a thread-pool thread rather than the
            ' caller's.
            Return Me.BeginInvoke("GetVendorAgencies", New Object() {vendorId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetVendorAgencies(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits if the call is still running and rethrows any failure from the
            ' request, so errors appear where this method is called, not inside
            ' BeginGetVendorAgencies. The asyncResult must be the handle returned by
            ' BeginGetVendorAgencies.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetVendorAgenciesAsync(ByVal vendorId As String)
            ' Forwards with a userState of Nothing, so completions from overlapping calls cannot
            ' be told apart by their UserState.
            Me.GetVendorAgenciesAsync(vendorId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetVendorAgenciesAsync(ByVal vendorId As String, ByVal userState As Object)
            ' The completion delegate is built once per proxy instance, on first use, and every
            ' later call reuses it; the field is state shared by all GetVendorAgencies calls on
            ' this instance.
            If (Me.GetVendorAgenciesOperationCompleted Is Nothing) Then
                Me.GetVendorAgenciesOperationCompleted = AddressOf Me.OnGetVendorAgenciesOperationCompleted
            End If
            ' InvokeAsync returns without waiting; when the response arrives it passes an
            ' InvokeCompletedEventArgs to the delegate through the synchronization context
            ' captured at this call, so a UI caller receives the event on its own thread.
            Me.InvokeAsync("GetVendorAgencies", New Object() {vendorId}, Me.GetVendorAgenciesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetVendorAgenciesOperationCompleted(ByVal arg As Object)
            ' GetVendorAgenciesCompletedEvent is the hidden backing field Visual Basic creates for
            ' the GetVendorAgenciesCompleted event; when no handler is attached it is Nothing, no
            ' event arguments are built, and the response is dropped.
            If (Not (Me.GetVendorAgenciesCompletedEvent) Is Nothing) Then
                ' The cast holds because InvokeAsync passes an InvokeCompletedEventArgs to this
                ' callback; arg is typed Object only to fit the SendOrPostCallback signature.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed across unchanged, so a
                ' handler has to check Error and Cancelled before trusting the result.
                RaiseEvent GetVendorAgenciesCompleted(Me, New GetVendorAgenciesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/IssueVendorStamp", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function IssueVendorStamp(ByVal startDate As Date, ByVal parentId As Integer, ByVal IsEvent As Boolean, ByVal stampIssuance As String, ByVal newVendorId As String) As String
            ' The five values are sent in parameter order. Because the array is typed Object,
            ' swapping parentId and IsEvent would still compile, and the mismatch would show only
            ' at run time. startDate goes out as an XML dateTime, and parentId and IsEvent are
            ' boxed into the array.
            Dim results() As Object = Me.Invoke("IssueVendorStamp", New Object() {startDate, parentId, IsEvent, stampIssuance, newVendorId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginIssueVendorStamp(ByVal startDate As Date, ByVal parentId As Integer, ByVal IsEvent As Boolean, ByVal stampIssuance As String, ByVal newVendorId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' asyncState comes back unchanged as AsyncState on the returned IAsyncResult, which
            ' lets one shared callback tell which issuance request finished.
            Return Me.BeginInvoke("IssueVendorStamp", New Object() {startDate, parentId, IsEvent, stampIssuance, newVendorId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndIssueVendorStamp(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks the calling thread if the issuance request has not finished; called from
            ' inside the callback it returns at once, since the call is then complete.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub IssueVendorStampAsync(ByVal startDate As Date, ByVal parentId As Integer, ByVal IsEvent As Boolean, ByVal stampIssuance As String, ByVal newVendorId As String)
            ' Delegates to the six-parameter overload with userState set to Nothing.
            Me.IssueVendorStampAsync(startDate, parentId, IsEvent, stampIssuance, newVendorId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub IssueVendorStampAsync(ByVal startDate As Date, ByVal parentId As Integer, ByVal IsEvent As Boolean, ByVal stampIssuance As String, ByVal newVendorId As String, ByVal userState As Object)
            ' Each operation has its own delegate field, so an issuance completion is routed to
            ' OnIssueVendorStampOperationCompleted and never to another operation's handler.
            If (Me.IssueVendorStampOperationCompleted Is Nothing) Then
                Me.IssueVendorStampOperationCompleted = AddressOf Me.OnIssueVendorStampOperationCompleted
            End If
            ' This array must mirror the synchronous call. If IssueVendorStamp gains a parameter,
            ' its signature, this array and the array in BeginIssueVendorStamp all have to change
            ' together, or the call fails at run time.
            Me.InvokeAsync("IssueVendorStamp", New Object() {startDate, parentId, IsEvent, stampIssuance, newVendorId}, Me.IssueVendorStampOperationCompleted, userState)
        End Sub
        
        Private Sub OnIssueVendorStampOperationCompleted(ByVal arg As Object)
            ' If no IssueVendorStampCompleted handler is attached when the response arrives, the
            ' result and any error are discarded silently, so handlers need to be attached before
            ' IssueVendorStampAsync is called.
            If (Not (Me.IssueVendorStampCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent IssueVendorStampCompleted(Me, New IssueVendorStampCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/ReplaceVendorStamp", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReplaceVendorStamp(ByVal stampReplacementItem As String, ByVal startDate As Date, ByVal eventDescription As String, ByVal eventDate As Date, ByVal IsNew As Boolean) As String
            ' startDate and eventDate are both dates, sent at array positions 1 and 3; passing
            ' them the other way round compiles and sends the dates reversed, with nothing to flag
            ' it.
            Dim results() As Object = Me.Invoke("ReplaceVendorStamp", New Object() {stampReplacementItem, startDate, eventDescription, eventDate, IsNew})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginReplaceVendorStamp(ByVal stampReplacementItem As String, ByVal startDate As Date, ByVal eventDescription As String, ByVal eventDate As Date, ByVal IsNew As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' As with the other Begin methods, the name string ties this call to the attributes of
            ' ReplaceVendorStamp, so a rename must be made in the string as well.
            Return Me.BeginInvoke("ReplaceVendorStamp", New Object() {stampReplacementItem, startDate, eventDescription, eventDate, IsNew}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndReplaceVendorStamp(ByVal asyncResult As System.IAsyncResult) As String
            ' Reads the replacement result from the first results slot, exactly as the blocking
            ' ReplaceVendorStamp does.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ReplaceVendorStampAsync(ByVal stampReplacementItem As String, ByVal startDate As Date, ByVal eventDescription As String, ByVal eventDate As Date, ByVal IsNew As Boolean)
            ' Forwards with userState Nothing; IsNew keeps its position as the fifth value.
            Me.ReplaceVendorStampAsync(stampReplacementItem, startDate, eventDescription, eventDate, IsNew, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ReplaceVendorStampAsync(ByVal stampReplacementItem As String, ByVal startDate As Date, ByVal eventDescription As String, ByVal eventDate As Date, ByVal IsNew As Boolean, ByVal userState As Object)
            ' The delegate is assigned only while the field is Nothing, so later calls keep the
            ' same handler instance.
            If (Me.ReplaceVendorStampOperationCompleted Is Nothing) Then
                Me.ReplaceVendorStampOperationCompleted = AddressOf Me.OnReplaceVendorStampOperationCompleted
            End If
            ' The order is stampReplacementItem, startDate, eventDescription, eventDate, IsNew,
            ' which is the same as in the blocking and Begin forms.
            Me.InvokeAsync("ReplaceVendorStamp", New Object() {stampReplacementItem, startDate, eventDescription, eventDate, IsNew}, Me.ReplaceVendorStampOperationCompleted, userState)
        End Sub
        
        Private Sub OnReplaceVendorStampOperationCompleted(ByVal arg As Object)
            ' Without a ReplaceVendorStampCompleted subscriber, the completed call is ignored
            ' here.
            If (Not (Me.ReplaceVendorStampCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ReplaceVendorStampCompleted(Me, New ReplaceVendorStampCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/TerminateVendorStamp", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TerminateVendorStamp(ByVal startDate As Date, ByVal eventDescription As String, ByVal terminateStamp As String, ByVal isDisqualified As Boolean) As String
            ' Positions are 0 startDate, 1 eventDescription, 2 terminateStamp, 3 isDisqualified;
            ' the two adjacent strings could be swapped by a caller without any compile-time
            ' error.
            Dim results() As Object = Me.Invoke("TerminateVendorStamp", New Object() {startDate, eventDescription, terminateStamp, isDisqualified})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginTerminateVendorStamp(ByVal startDate As Date, ByVal eventDescription As String, ByVal terminateStamp As String, ByVal isDisqualified As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begins the termination request without blocking; the handle it returns is the one
            ' EndTerminateVendorStamp expects.
            Return Me.BeginInvoke("TerminateVendorStamp", New Object() {startDate, eventDescription, terminateStamp, isDisqualified}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndTerminateVendorStamp(ByVal asyncResult As System.IAsyncResult) As String
            ' Any fault raised by the termination request is rethrown at this point.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub TerminateVendorStampAsync(ByVal startDate As Date, ByVal eventDescription As String, ByVal terminateStamp As String, ByVal isDisqualified As Boolean)
            ' Uses the five-argument overload with userState set to Nothing.
            Me.TerminateVendorStampAsync(startDate, eventDescription, terminateStamp, isDisqualified, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub TerminateVendorStampAsync(ByVal startDate As Date, ByVal eventDescription As String, ByVal terminateStamp As String, ByVal isDisqualified As Boolean, ByVal userState As Object)
            ' Lazily creates the termination completion delegate, once per proxy instance.
            If (Me.TerminateVendorStampOperationCompleted Is Nothing) Then
                Me.TerminateVendorStampOperationCompleted = AddressOf Me.OnTerminateVendorStampOperationCompleted
            End If
            ' Sends the same four values as the blocking TerminateVendorStamp, in the same order.
            Me.InvokeAsync("TerminateVendorStamp", New Object() {startDate, eventDescription, terminateStamp, isDisqualified}, Me.TerminateVendorStampOperationCompleted, userState)
        End Sub
        
        Private Sub OnTerminateVendorStampOperationCompleted(ByVal arg As Object)
            ' Raises TerminateVendorStampCompleted only when at least one handler is attached.
            If (Not (Me.TerminateVendorStampCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent TerminateVendorStampCompleted(Me, New TerminateVendorStampCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetStampIssuance", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetStampIssuance(ByVal followupActivityId As Integer) As String
            ' followupActivityId is boxed into the array; the proxy sends 0 or a negative number
            ' as given, and any check on it is left to the service.
            Dim results() As Object = Me.Invoke("GetStampIssuance", New Object() {followupActivityId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetStampIssuance(ByVal followupActivityId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The single-element array holds only followupActivityId; asyncState does not travel
            ' to the service.
            Return Me.BeginInvoke("GetStampIssuance", New Object() {followupActivityId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetStampIssuance(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the issuance string from results(0), which can be Nothing if the service
            ' returned nil.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetStampIssuanceAsync(ByVal followupActivityId As Integer)
            ' Forwards with userState Nothing.
            Me.GetStampIssuanceAsync(followupActivityId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetStampIssuanceAsync(ByVal followupActivityId As Integer, ByVal userState As Object)
            ' Lazily creates the delegate for GetStampIssuance completions, once per proxy
            ' instance.
            If (Me.GetStampIssuanceOperationCompleted Is Nothing) Then
                Me.GetStampIssuanceOperationCompleted = AddressOf Me.OnGetStampIssuanceOperationCompleted
            End If
            ' userState is kept locally and returned in the completion arguments; it is not sent
            ' to the service.
            Me.InvokeAsync("GetStampIssuance", New Object() {followupActivityId}, Me.GetStampIssuanceOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetStampIssuanceOperationCompleted(ByVal arg As Object)
            ' Raises GetStampIssuanceCompleted only when at least one handler is attached.
            If (Not (Me.GetStampIssuanceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetStampIssuanceCompleted(Me, New GetStampIssuanceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetStampReplacement", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetStampReplacement(ByVal EventId As Integer) As String
            ' GetStampReplacement and GetStampTermination have the same shape, one Integer
            ' EventId, so only the name string tells them apart; copying one to make the other
            ' requires changing the name in every place it appears.
            Dim results() As Object = Me.Invoke("GetStampReplacement", New Object() {EventId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetStampReplacement(ByVal EventId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begins the replacement lookup for EventId without blocking.
            Return Me.BeginInvoke("GetStampReplacement", New Object() {EventId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetStampReplacement(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any failure of the replacement lookup; otherwise returns the first result.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetStampReplacementAsync(ByVal EventId As Integer)
            ' Forwards with userState Nothing.
            Me.GetStampReplacementAsync(EventId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetStampReplacementAsync(ByVal EventId As Integer, ByVal userState As Object)
            ' One delegate per proxy instance, reused by later replacement lookups.
            If (Me.GetStampReplacementOperationCompleted Is Nothing) Then
                Me.GetStampReplacementOperationCompleted = AddressOf Me.OnGetStampReplacementOperationCompleted
            End If
            ' The one-element array carries EventId as a boxed Integer.
            Me.InvokeAsync("GetStampReplacement", New Object() {EventId}, Me.GetStampReplacementOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetStampReplacementOperationCompleted(ByVal arg As Object)
            ' Raises GetStampReplacementCompleted only when at least one handler is attached.
            If (Not (Me.GetStampReplacementCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetStampReplacementCompleted(Me, New GetStampReplacementCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetStampTermination", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetStampTermination(ByVal EventId As Integer) As String
            ' Sends EventId to the GetStampTermination operation; the call blocks until the
            ' service answers or throws.
            Dim results() As Object = Me.Invoke("GetStampTermination", New Object() {EventId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetStampTermination(ByVal EventId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begins the termination lookup without blocking, using the attributes of
            ' GetStampTermination.
            Return Me.BeginInvoke("GetStampTermination", New Object() {EventId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetStampTermination(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for the termination lookup if needed, then returns its string result.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetStampTerminationAsync(ByVal EventId As Integer)
            ' Forwards with userState Nothing.
            Me.GetStampTerminationAsync(EventId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetStampTerminationAsync(ByVal EventId As Integer, ByVal userState As Object)
            ' Creates the termination-lookup delegate on first use only.
            If (Me.GetStampTerminationOperationCompleted Is Nothing) Then
                Me.GetStampTerminationOperationCompleted = AddressOf Me.OnGetStampTerminationOperationCompleted
            End If
            ' EventId is the only value sent; userState goes to the completion arguments.
            Me.InvokeAsync("GetStampTermination", New Object() {EventId}, Me.GetStampTerminationOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetStampTerminationOperationCompleted(ByVal arg As Object)
            ' Raises GetStampTerminationCompleted only when at least one handler is attached.
            If (Not (Me.GetStampTerminationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetStampTerminationCompleted(Me, New GetStampTerminationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorStamps", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetVendorStamps(ByVal VendorId As String) As String
            ' VendorId is passed through as given; the proxy does not check it for Nothing or
            ' empty text before sending.
            Dim results() As Object = Me.Invoke("GetVendorStamps", New Object() {VendorId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetVendorStamps(ByVal VendorId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begins the per-vendor stamp query without blocking.
            Return Me.BeginInvoke("GetVendorStamps", New Object() {VendorId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetVendorStamps(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the first result of the per-vendor stamp query, rethrowing any failure.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetVendorStampsAsync(ByVal VendorId As String)
            ' Forwards with userState Nothing.
            Me.GetVendorStampsAsync(VendorId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetVendorStampsAsync(ByVal VendorId As String, ByVal userState As Object)
            ' Creates the per-vendor query delegate once per proxy instance.
            If (Me.GetVendorStampsOperationCompleted Is Nothing) Then
                Me.GetVendorStampsOperationCompleted = AddressOf Me.OnGetVendorStampsOperationCompleted
            End If
            ' Sends VendorId as the single argument.
            Me.InvokeAsync("GetVendorStamps", New Object() {VendorId}, Me.GetVendorStampsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetVendorStampsOperationCompleted(ByVal arg As Object)
            ' Raises GetVendorStampsCompleted only when at least one handler is attached.
            If (Not (Me.GetVendorStampsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetVendorStampsCompleted(Me, New GetVendorStampsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetAllVendorStamps", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetAllVendorStamps() As String
            ' New Object(-1) {} has upper bound -1, so its length is 0, which matches an operation
            ' with no parameters; New Object(0) {} would instead hold one Nothing element.
            Dim results() As Object = Me.Invoke("GetAllVendorStamps", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetAllVendorStamps(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same zero-length argument array as the blocking GetAllVendorStamps.
            Return Me.BeginInvoke("GetAllVendorStamps", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetAllVendorStamps(ByVal asyncResult As System.IAsyncResult) As String
            ' The whole answer arrives as one String in results(0).
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetAllVendorStampsAsync()
            ' Nothing here is the userState, not a service argument, since the operation takes
            ' none.
            Me.GetAllVendorStampsAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetAllVendorStampsAsync(ByVal userState As Object)
            ' Creates the all-stamps delegate on first use only.
            If (Me.GetAllVendorStampsOperationCompleted Is Nothing) Then
                Me.GetAllVendorStampsOperationCompleted = AddressOf Me.OnGetAllVendorStampsOperationCompleted
            End If
            ' The empty array is required even with no parameters, since InvokeAsync expects an
            ' argument array.
            Me.InvokeAsync("GetAllVendorStamps", New Object(-1) {}, Me.GetAllVendorStampsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAllVendorStampsOperationCompleted(ByVal arg As Object)
            ' Raises GetAllVendorStampsCompleted only when at least one handler is attached.
            If (Not (Me.GetAllVendorStampsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAllVendorStampsCompleted(Me, New GetAllVendorStampsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/CreateApplicant", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateApplicant(ByVal mode As String, ByVal notes As String, ByVal vendor As String, ByVal eventDate As Date, ByVal eventDescription As String, ByVal isVendorStateAssigned As Boolean, ByVal isVendorNumeric As Boolean) As String
            ' Seven values in parameter order. isVendorStateAssigned and isVendorNumeric are
            ' adjacent Booleans at positions 5 and 6, so passing them the wrong way round compiles
            ' and changes the request silently.
            Dim results() As Object = Me.Invoke("CreateApplicant", New Object() {mode, notes, vendor, eventDate, eventDescription, isVendorStateAssigned, isVendorNumeric})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginCreateApplicant(ByVal mode As String, ByVal notes As String, ByVal vendor As String, ByVal eventDate As Date, ByVal eventDescription As String, ByVal isVendorStateAssigned As Boolean, ByVal isVendorNumeric As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Carries the same seven values as CreateApplicant, plus callback and asyncState,
            ' which stay on the client.
            Return Me.BeginInvoke("CreateApplicant", New Object() {mode, notes, vendor, eventDate, eventDescription, isVendorStateAssigned, isVendorNumeric}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndCreateApplicant(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the applicant result string, rethrowing any fault from the request.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CreateApplicantAsync(ByVal mode As String, ByVal notes As String, ByVal vendor As String, ByVal eventDate As Date, ByVal eventDescription As String, ByVal isVendorStateAssigned As Boolean, ByVal isVendorNumeric As Boolean)
            ' Forwards with userState Nothing.
            Me.CreateApplicantAsync(mode, notes, vendor, eventDate, eventDescription, isVendorStateAssigned, isVendorNumeric, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CreateApplicantAsync(ByVal mode As String, ByVal notes As String, ByVal vendor As String, ByVal eventDate As Date, ByVal eventDescription As String, ByVal isVendorStateAssigned As Boolean, ByVal isVendorNumeric As Boolean, ByVal userState As Object)
            ' Creates the applicant-creation delegate once per proxy instance.
            If (Me.CreateApplicantOperationCompleted Is Nothing) Then
                Me.CreateApplicantOperationCompleted = AddressOf Me.OnCreateApplicantOperationCompleted
            End If
            ' The array order must match CreateApplicant exactly for the service to receive each
            ' value in the right element.
            Me.InvokeAsync("CreateApplicant", New Object() {mode, notes, vendor, eventDate, eventDescription, isVendorStateAssigned, isVendorNumeric}, Me.CreateApplicantOperationCompleted, userState)
        End Sub
        
        Private Sub OnCreateApplicantOperationCompleted(ByVal arg As Object)
            ' Raises CreateApplicantCompleted only when at least one handler is attached.
            If (Not (Me.CreateApplicantCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Completion data is passed through unchanged; check Error before reading the
                ' result.
                RaiseEvent CreateApplicantCompleted(Me, New CreateApplicantCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/LogApplicant", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LogApplicant(ByVal vendor As String, ByVal receivedApplication As String, ByVal eventId As Integer, ByVal isEvent As Boolean, ByVal followupActivityDate As Date) As String
            ' Blocks while sending vendor, receivedApplication, eventId, isEvent and
            ' followupActivityDate in that order; eventId and isEvent are boxed value types.
            Dim results() As Object = Me.Invoke("LogApplicant", New Object() {vendor, receivedApplication, eventId, isEvent, followupActivityDate})
            ' Returns the service's string answer from the first results slot, or Nothing when the
            ' response carries a nil value.
            Return CType(results(0),String)
        End Function
        
    End Class
    
End Namespace
