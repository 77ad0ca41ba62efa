' Forwards a set of remote SOAP operations to a web service through the base
' SoapHttpClientProtocol, and returns each operation's single String result to the caller. Most
' operations are offered three ways: a blocking method over Invoke, a Begin/End pair over
' BeginInvoke and EndInvoke, and two event-based Async overloads over InvokeAsync, whose private
' On...OperationCompleted handler raises a matching Completed event. Every variant names its
' operation by a string and passes the arguments as an object array in parameter order. The base
' class uses that string to find the attributed blocking method, which supplies the SOAP action,
' namespaces and XML element names. The per-operation completion delegates are stored in fields on
' first use and reused by later calls on the same proxy instance.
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
        Public Function BeginIssueVendorStamp(ByVal startDate As Date, ByVal parentId As Integer, ByVal IsEvent As Boolean, ByVal stampIssuance As String, ByVal newVendorId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the IssueVendorStamp call without blocking and returns at once. The array
            ' must list the values in the operation's parameter order, because the base class
            ' pairs array elements with that method's parameters by position and not by name.
            ' asyncState comes back unchanged on the returned IAsyncResult. No Completed event is
            ' raised on this path, so the caller has to hand the IAsyncResult to
            ' EndIssueVendorStamp.
            Return Me.BeginInvoke("IssueVendorStamp", New Object() {startDate, parentId, IsEvent, stampIssuance, newVendorId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndIssueVendorStamp(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits for the call if it is still running. It rethrows any SOAP fault or
            ' transport error from the call here, not inside the callback given to
            ' BeginIssueVendorStamp.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The wrapped response carries one return element, so element 0 is the whole result.
            ' If the return element comes back empty or absent, the value is Nothing, and CType
            ' hands back a Nothing string rather than failing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub IssueVendorStampAsync(ByVal startDate As Date, ByVal parentId As Integer, ByVal IsEvent As Boolean, ByVal stampIssuance As String, ByVal newVendorId As String)
            ' Forwards with no user state. Every call made through this overload therefore reaches
            ' IssueVendorStampCompleted with the same Nothing state, and a handler cannot tell
            ' concurrent calls apart by it.
            Me.IssueVendorStampAsync(startDate, parentId, IsEvent, stampIssuance, newVendorId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub IssueVendorStampAsync(ByVal startDate As Date, ByVal parentId As Integer, ByVal IsEvent As Boolean, ByVal stampIssuance As String, ByVal newVendorId As String, ByVal userState As Object)
            ' The delegate is created only when the field is still Nothing. Every later call on
            ' this proxy instance then gives InvokeAsync the same delegate to
            ' OnIssueVendorStampOperationCompleted.
            If (Me.IssueVendorStampOperationCompleted Is Nothing) Then
                Me.IssueVendorStampOperationCompleted = AddressOf Me.OnIssueVendorStampOperationCompleted
            End If
            ' InvokeAsync captures the caller's synchronization context, such as a UI thread's,
            ' and later runs the stored delegate on it. userState is carried unchanged to the
            ' event args, and it is the value to pass to the base class's CancelAsync to cancel
            ' this particular call.
            Me.InvokeAsync("IssueVendorStamp", New Object() {startDate, parentId, IsEvent, stampIssuance, newVendorId}, Me.IssueVendorStampOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once the asynchronous call ends, whether it succeeded, failed or was cancelled. arg
        ''' is the InvokeCompletedEventArgs that the base class passes to the delegate stored by
        ''' IssueVendorStampAsync.
        ''' </summary>
        Private Sub OnIssueVendorStampOperationCompleted(ByVal arg As Object)
            ' IssueVendorStampCompletedEvent is the hidden backing field of the
            ' IssueVendorStampCompleted event. When nothing has subscribed, the outcome of the
            ' call, including any Error, is dropped without being reported.
            If (Not (Me.IssueVendorStampCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are handed on unchanged. A subscriber
                ' should therefore check Error and Cancelled before relying on any result drawn
                ' from Results.
                RaiseEvent IssueVendorStampCompleted(Me, New IssueVendorStampCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/ReplaceVendorStamp", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function ReplaceVendorStamp(ByVal stampReplacementItem As String, ByVal startDate As Date, ByVal eventDescription As String, ByVal eventDate As Date, ByVal IsNew As Boolean) As String
            ' Blocks until the reply arrives, and surfaces SOAP faults as exceptions from Invoke
            ' rather than as a return value. Under the Wrapped, Literal settings in the attribute,
            ' the request body is one ReplaceVendorStamp element whose five children are named
            ' after this method's parameters. Renaming a parameter, even only its letter case as
            ' in IsNew, changes the XML that is sent.
            Dim results() As Object = Me.Invoke("ReplaceVendorStamp", New Object() {stampReplacementItem, startDate, eventDescription, eventDate, IsNew})
            ' Element 0 is the value of the reply's ReplaceVendorStampResult element, the default
            ' name that the wrapped style gives to the return value.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginReplaceVendorStamp(ByVal stampReplacementItem As String, ByVal startDate As Date, ByVal eventDescription As String, ByVal eventDate As Date, ByVal IsNew As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The string must match the attributed ReplaceVendorStamp method exactly. This method
            ' has no SOAP attribute of its own, so BeginInvoke looks up the action and element
            ' names under that name.
            Return Me.BeginInvoke("ReplaceVendorStamp", New Object() {stampReplacementItem, startDate, eventDescription, eventDate, IsNew}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndReplaceVendorStamp(ByVal asyncResult As System.IAsyncResult) As String
            ' Pass the IAsyncResult returned by BeginReplaceVendorStamp on this same proxy. Faults
            ' from the remote call are thrown from this line.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ReplaceVendorStampAsync(ByVal stampReplacementItem As String, ByVal startDate As Date, ByVal eventDescription As String, ByVal eventDate As Date, ByVal IsNew As Boolean)
            ' Same forwarding as the other four-argument-plus-state pairs: the call runs with
            ' Nothing as its user state.
            Me.ReplaceVendorStampAsync(stampReplacementItem, startDate, eventDescription, eventDate, IsNew, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ReplaceVendorStampAsync(ByVal stampReplacementItem As String, ByVal startDate As Date, ByVal eventDescription As String, ByVal eventDate As Date, ByVal IsNew As Boolean, ByVal userState As Object)
            ' The ReplaceVendorStamp completion delegate is built lazily and cached in its own
            ' field. This is separate from the fields of the other operations, so each operation's
            ' event is raised only by its own handler.
            If (Me.ReplaceVendorStampOperationCompleted Is Nothing) Then
                Me.ReplaceVendorStampOperationCompleted = AddressOf Me.OnReplaceVendorStampOperationCompleted
            End If
            ' The argument array repeats the order of the blocking ReplaceVendorStamp exactly. The
            ' two Date values are adjacent, so swapping startDate and eventDate would compile and
            ' send each date under the other's element name.
            Me.InvokeAsync("ReplaceVendorStamp", New Object() {stampReplacementItem, startDate, eventDescription, eventDate, IsNew}, Me.ReplaceVendorStampOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Called on the captured context when a ReplaceVendorStampAsync call finishes, with the
        ''' base class's InvokeCompletedEventArgs as arg.
        ''' </summary>
        Private Sub OnReplaceVendorStampOperationCompleted(ByVal arg As Object)
            ' With no subscriber to ReplaceVendorStampCompleted, the result and any error of the
            ' call are discarded.
            If (Not (Me.ReplaceVendorStampCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers receive this proxy as sender, so one handler attached to several
                ' proxies can tell them apart.
                RaiseEvent ReplaceVendorStampCompleted(Me, New ReplaceVendorStampCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/TerminateVendorStamp", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function TerminateVendorStamp(ByVal startDate As Date, ByVal eventDescription As String, ByVal terminateStamp As String, ByVal isDisqualified As Boolean) As String
            ' Sends four children in this order: startDate, eventDescription, terminateStamp and
            ' isDisqualified. The Date is written as an xsd:dateTime, and the Boolean as the text
            ' true or false. The two Strings sit at positions 1 and 2, so swapping them in the
            ' array would go unnoticed and send each text under the other's name.
            Dim results() As Object = Me.Invoke("TerminateVendorStamp", New Object() {startDate, eventDescription, terminateStamp, isDisqualified})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginTerminateVendorStamp(ByVal startDate As Date, ByVal eventDescription As String, ByVal terminateStamp As String, ByVal isDisqualified As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same metadata as the blocking TerminateVendorStamp through the name string.
            ' A rename of that method without this string stops the Begin call from finding the
            ' operation.
            Return Me.BeginInvoke("TerminateVendorStamp", New Object() {startDate, eventDescription, terminateStamp, isDisqualified}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndTerminateVendorStamp(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks if the call has not finished yet. A fault from the remote
            ' TerminateVendorStamp is raised here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub TerminateVendorStampAsync(ByVal startDate As Date, ByVal eventDescription As String, ByVal terminateStamp As String, ByVal isDisqualified As Boolean)
            ' Starts the call with Nothing as its user state, so it cannot be cancelled on its own
            ' through a state value.
            Me.TerminateVendorStampAsync(startDate, eventDescription, terminateStamp, isDisqualified, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub TerminateVendorStampAsync(ByVal startDate As Date, ByVal eventDescription As String, ByVal terminateStamp As String, ByVal isDisqualified As Boolean, ByVal userState As Object)
            ' The cached delegate lets repeated TerminateVendorStampAsync calls share one handler
            ' instance instead of building a new delegate each time.
            If (Me.TerminateVendorStampOperationCompleted Is Nothing) Then
                Me.TerminateVendorStampOperationCompleted = AddressOf Me.OnTerminateVendorStampOperationCompleted
            End If
            ' Returns as soon as the request is queued. The outcome reaches callers only through
            ' TerminateVendorStampCompleted, raised on the context captured here.
            Me.InvokeAsync("TerminateVendorStamp", New Object() {startDate, eventDescription, terminateStamp, isDisqualified}, Me.TerminateVendorStampOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for TerminateVendorStampAsync, reached through the delegate cached in
        ''' TerminateVendorStampOperationCompleted.
        ''' </summary>
        Private Sub OnTerminateVendorStampOperationCompleted(ByVal arg As Object)
            ' Checks the event's backing field so that no event args object is built when nobody
            ' is listening.
            If (Not (Me.TerminateVendorStampCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Copies the four completion values into TerminateVendorStampCompletedEventArgs
                ' for subscribers.
                RaiseEvent TerminateVendorStampCompleted(Me, New TerminateVendorStampCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetStampIssuance", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetStampIssuance(ByVal followupActivityId As Integer) As String
            ' For followupActivityId 42, the request body is a GetStampIssuance element holding
            ' one followupActivityId element with the value 42. The reply wraps a single
            ' GetStampIssuanceResult element inside GetStampIssuanceResponse, and that value
            ' becomes results(0). Integer is a value type, so the element is always sent, even for
            ' 0.
            Dim results() As Object = Me.Invoke("GetStampIssuance", New Object() {followupActivityId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetStampIssuance(ByVal followupActivityId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' One-element argument array, matching the single parameter of the blocking
            ' GetStampIssuance.
            Return Me.BeginInvoke("GetStampIssuance", New Object() {followupActivityId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetStampIssuance(ByVal asyncResult As System.IAsyncResult) As String
            ' Faults from the remote call, and any network error, are rethrown here instead of at
            ' BeginGetStampIssuance.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetStampIssuanceAsync(ByVal followupActivityId As Integer)
            ' Forwards with no user state.
            Me.GetStampIssuanceAsync(followupActivityId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetStampIssuanceAsync(ByVal followupActivityId As Integer, ByVal userState As Object)
            ' Caches the delegate to OnGetStampIssuanceOperationCompleted on first use.
            If (Me.GetStampIssuanceOperationCompleted Is Nothing) Then
                Me.GetStampIssuanceOperationCompleted = AddressOf Me.OnGetStampIssuanceOperationCompleted
            End If
            ' The completion runs through the captured synchronization context, not on the thread
            ' that received the reply.
            Me.InvokeAsync("GetStampIssuance", New Object() {followupActivityId}, Me.GetStampIssuanceOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raised path for GetStampIssuanceAsync calls only; the Begin/End pair never reaches this
        ''' handler.
        ''' </summary>
        Private Sub OnGetStampIssuanceOperationCompleted(ByVal arg As Object)
            ' Nothing is reported when GetStampIssuanceCompleted has no subscribers.
            If (Not (Me.GetStampIssuanceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Subscribers see Cancelled set when the call was stopped through the base class's
                ' CancelAsync with this call's userState.
                RaiseEvent GetStampIssuanceCompleted(Me, New GetStampIssuanceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetStampReplacement", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetStampReplacement(ByVal EventId As Integer) As String
            ' The argument is sent as an element named EventId with a capital E, while
            ' LogApplicant sends eventId in lower case. XML names are case-sensitive, so each
            ' spelling has to keep matching its own operation's contract.
            Dim results() As Object = Me.Invoke("GetStampReplacement", New Object() {EventId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetStampReplacement(ByVal EventId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same name string and argument order as the blocking GetStampReplacement.
            Return Me.BeginInvoke("GetStampReplacement", New Object() {EventId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetStampReplacement(ByVal asyncResult As System.IAsyncResult) As String
            ' Takes the IAsyncResult from BeginGetStampReplacement and returns element 0 of the
            ' reply as a String.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetStampReplacementAsync(ByVal EventId As Integer)
            ' Forwards with no user state.
            Me.GetStampReplacementAsync(EventId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetStampReplacementAsync(ByVal EventId As Integer, ByVal userState As Object)
            ' Lazily stores the GetStampReplacement completion delegate for reuse.
            If (Me.GetStampReplacementOperationCompleted Is Nothing) Then
                Me.GetStampReplacementOperationCompleted = AddressOf Me.OnGetStampReplacementOperationCompleted
            End If
            ' Queues the request and returns; completion is reported by
            ' GetStampReplacementCompleted.
            Me.InvokeAsync("GetStampReplacement", New Object() {EventId}, Me.GetStampReplacementOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs on the captured context when a GetStampReplacementAsync call ends, in any of its
        ''' three outcomes.
        ''' </summary>
        Private Sub OnGetStampReplacementOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetStampReplacementCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A failed call still raises the event, with Error set, so handlers receive
                ' failures here and not as exceptions.
                RaiseEvent GetStampReplacementCompleted(Me, New GetStampReplacementCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetStampTermination", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetStampTermination(ByVal EventId As Integer) As String
            ' Same one-integer wrapped request shape as GetStampReplacement, but sent under the
            ' GetStampTermination action, so the two calls reach different operations even with
            ' the same EventId.
            Dim results() As Object = Me.Invoke("GetStampTermination", New Object() {EventId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetStampTermination(ByVal EventId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Name string and argument order must stay in step with the blocking
            ' GetStampTermination.
            Return Me.BeginInvoke("GetStampTermination", New Object() {EventId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetStampTermination(ByVal asyncResult As System.IAsyncResult) As String
            ' Exceptions from the remote call are thrown here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetStampTerminationAsync(ByVal EventId As Integer)
            ' Forwards with no user state.
            Me.GetStampTerminationAsync(EventId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetStampTerminationAsync(ByVal EventId As Integer, ByVal userState As Object)
            ' The delegate is cached in GetStampTerminationOperationCompleted after the first
            ' call.
            If (Me.GetStampTerminationOperationCompleted Is Nothing) Then
                Me.GetStampTerminationOperationCompleted = AddressOf Me.OnGetStampTerminationOperationCompleted
            End If
            ' Completion is delivered through the synchronization context captured at this call.
            Me.InvokeAsync("GetStampTermination", New Object() {EventId}, Me.GetStampTerminationOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the base class's completion data into the GetStampTerminationCompleted event.
        ''' </summary>
        Private Sub OnGetStampTerminationOperationCompleted(ByVal arg As Object)
            ' No subscriber means the result of the call is discarded.
            If (Not (Me.GetStampTerminationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetStampTerminationCompleted(Me, New GetStampTerminationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorStamps", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetVendorStamps(ByVal VendorId As String) As String
            ' Unlike the integer-keyed lookups above, the key here is a String element named
            ' VendorId. The same wrapped shape applies: one VendorId child in, and one
            ' GetVendorStampsResult out as results(0).
            Dim results() As Object = Me.Invoke("GetVendorStamps", New Object() {VendorId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetVendorStamps(ByVal VendorId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts GetVendorStamps with the single VendorId value in the array.
            Return Me.BeginInvoke("GetVendorStamps", New Object() {VendorId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetVendorStamps(ByVal asyncResult As System.IAsyncResult) As String
            ' Pass the IAsyncResult from BeginGetVendorStamps; faults surface here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetVendorStampsAsync(ByVal VendorId As String)
            ' Forwards with no user state.
            Me.GetVendorStampsAsync(VendorId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetVendorStampsAsync(ByVal VendorId As String, ByVal userState As Object)
            ' Builds the GetVendorStamps completion delegate once per proxy instance.
            If (Me.GetVendorStampsOperationCompleted Is Nothing) Then
                Me.GetVendorStampsOperationCompleted = AddressOf Me.OnGetVendorStampsOperationCompleted
            End If
            ' Queues the call; its result reaches callers only through GetVendorStampsCompleted.
            Me.InvokeAsync("GetVendorStamps", New Object() {VendorId}, Me.GetVendorStampsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handles completion of GetVendorStampsAsync calls on the captured context.
        ''' </summary>
        Private Sub OnGetVendorStampsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetVendorStampsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the completion values on unchanged inside
                ' GetVendorStampsCompletedEventArgs.
                RaiseEvent GetVendorStampsCompleted(Me, New GetVendorStampsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetAllVendorStamps", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetAllVendorStamps() As String
            ' New Object(-1) {} is a zero-length array, since in Visual Basic the -1 is the upper
            ' bound. It matches the operation's zero parameters, so the request body is an empty
            ' GetAllVendorStamps element.
            Dim results() As Object = Me.Invoke("GetAllVendorStamps", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetAllVendorStamps(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Zero-length argument array, as in the blocking GetAllVendorStamps.
            Return Me.BeginInvoke("GetAllVendorStamps", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetAllVendorStamps(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns element 0 of the reply; faults from the call are thrown here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetAllVendorStampsAsync()
            ' With no parameters at all, the overload only supplies Nothing as the user state.
            Me.GetAllVendorStampsAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetAllVendorStampsAsync(ByVal userState As Object)
            ' Creates and caches the GetAllVendorStamps completion delegate on first use.
            If (Me.GetAllVendorStampsOperationCompleted Is Nothing) Then
                Me.GetAllVendorStampsOperationCompleted = AddressOf Me.OnGetAllVendorStampsOperationCompleted
            End If
            ' The empty array is still passed so that the base class can pair it with the
            ' operation's empty parameter list.
            Me.InvokeAsync("GetAllVendorStamps", New Object(-1) {}, Me.GetAllVendorStampsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetAllVendorStampsCompleted once the asynchronous call ends.
        ''' </summary>
        Private Sub OnGetAllVendorStampsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAllVendorStampsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Subscribers receive the results array together with any error and the
                ' cancellation flag.
                RaiseEvent GetAllVendorStampsCompleted(Me, New GetAllVendorStampsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/CreateApplicant", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function CreateApplicant(ByVal mode As String, ByVal notes As String, ByVal vendor As String, ByVal eventDate As Date, ByVal eventDescription As String, ByVal isVendorStateAssigned As Boolean, ByVal isVendorNumeric As Boolean) As String
            ' Sends seven values in declaration order. The array is typed Object, so a misordered
            ' entry still compiles. A swap between same-typed values, such as the two trailing
            ' Booleans isVendorStateAssigned and isVendorNumeric or the Strings mode, notes and
            ' vendor, silently sends each value under the other's element name.
            Dim results() As Object = Me.Invoke("CreateApplicant", New Object() {mode, notes, vendor, eventDate, eventDescription, isVendorStateAssigned, isVendorNumeric})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginCreateApplicant(ByVal mode As String, ByVal notes As String, ByVal vendor As String, ByVal eventDate As Date, ByVal eventDescription As String, ByVal isVendorStateAssigned As Boolean, ByVal isVendorNumeric As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Argument order must stay identical to the blocking CreateApplicant, for the same
            ' positional reason.
            Return Me.BeginInvoke("CreateApplicant", New Object() {mode, notes, vendor, eventDate, eventDescription, isVendorStateAssigned, isVendorNumeric}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndCreateApplicant(ByVal asyncResult As System.IAsyncResult) As String
            ' Faults from the remote CreateApplicant call are thrown here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CreateApplicantAsync(ByVal mode As String, ByVal notes As String, ByVal vendor As String, ByVal eventDate As Date, ByVal eventDescription As String, ByVal isVendorStateAssigned As Boolean, ByVal isVendorNumeric As Boolean)
            ' Forwards the seven values with Nothing as the user state.
            Me.CreateApplicantAsync(mode, notes, vendor, eventDate, eventDescription, isVendorStateAssigned, isVendorNumeric, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CreateApplicantAsync(ByVal mode As String, ByVal notes As String, ByVal vendor As String, ByVal eventDate As Date, ByVal eventDescription As String, ByVal isVendorStateAssigned As Boolean, ByVal isVendorNumeric As Boolean, ByVal userState As Object)
            ' Stores the CreateApplicant completion delegate on first use.
            If (Me.CreateApplicantOperationCompleted Is Nothing) Then
                Me.CreateApplicantOperationCompleted = AddressOf Me.OnCreateApplicantOperationCompleted
            End If
            ' Queues the call; the outcome reaches callers only through CreateApplicantCompleted.
            Me.InvokeAsync("CreateApplicant", New Object() {mode, notes, vendor, eventDate, eventDescription, isVendorStateAssigned, isVendorNumeric}, Me.CreateApplicantOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for CreateApplicantAsync, run on the captured context.
        ''' </summary>
        Private Sub OnCreateApplicantOperationCompleted(ByVal arg As Object)
            ' Without subscribers, the result and any error are dropped.
            If (Not (Me.CreateApplicantCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Hands the four completion values to CreateApplicantCompletedEventArgs.
                RaiseEvent CreateApplicantCompleted(Me, New CreateApplicantCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/LogApplicant", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function LogApplicant(ByVal vendor As String, ByVal receivedApplication As String, ByVal eventId As Integer, ByVal isEvent As Boolean, ByVal followupActivityDate As Date) As String
            ' followupActivityDate is a Date value type, so a value is always written, even the
            ' default Date, rather than the element being left out. vendor and receivedApplication
            ' are both Strings, so swapping them in the array would go unnoticed.
            Dim results() As Object = Me.Invoke("LogApplicant", New Object() {vendor, receivedApplication, eventId, isEvent, followupActivityDate})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginLogApplicant(ByVal vendor As String, ByVal receivedApplication As String, ByVal eventId As Integer, ByVal isEvent As Boolean, ByVal followupActivityDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same name string and argument order as the blocking LogApplicant.
            Return Me.BeginInvoke("LogApplicant", New Object() {vendor, receivedApplication, eventId, isEvent, followupActivityDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndLogApplicant(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns element 0 of the LogApplicant reply; faults surface here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub LogApplicantAsync(ByVal vendor As String, ByVal receivedApplication As String, ByVal eventId As Integer, ByVal isEvent As Boolean, ByVal followupActivityDate As Date)
            ' Forwards with no user state.
            Me.LogApplicantAsync(vendor, receivedApplication, eventId, isEvent, followupActivityDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub LogApplicantAsync(ByVal vendor As String, ByVal receivedApplication As String, ByVal eventId As Integer, ByVal isEvent As Boolean, ByVal followupActivityDate As Date, ByVal userState As Object)
            ' Caches the LogApplicant completion delegate for later calls.
            If (Me.LogApplicantOperationCompleted Is Nothing) Then
                Me.LogApplicantOperationCompleted = AddressOf Me.OnLogApplicantOperationCompleted
            End If
            ' Queues the request; completion is reported by LogApplicantCompleted on the captured
            ' context.
            Me.InvokeAsync("LogApplicant", New Object() {vendor, receivedApplication, eventId, isEvent, followupActivityDate}, Me.LogApplicantOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when a LogApplicantAsync call ends, whatever the outcome.
        ''' </summary>
        Private Sub OnLogApplicantOperationCompleted(ByVal arg As Object)
            If (Not (Me.LogApplicantCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Subscribers must check Error and Cancelled before using any result taken from
                ' Results.
                RaiseEvent LogApplicantCompleted(Me, New LogApplicantCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SendLetters", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SendLetters(ByVal vendorId As String, ByVal parentId As Integer, ByVal isParentEvent As Boolean, ByVal FollowupActivityTypeId As Integer, ByVal documentFileName As String, ByVal isGroupLetter As Boolean, ByVal vendorLetterType As Integer, ByVal eventDate As Date, ByVal eventDescription As String, ByVal eventSubType As Integer, ByVal letterDescription As String) As String
            ' Packs eleven values in declaration order. A swap between same-typed entries, among
            ' the four Integers (parentId, FollowupActivityTypeId, vendorLetterType, eventSubType)
            ' or the four Strings, is sent silently under the wrong element names. A swap across
            ' types instead fails when the request is serialized, before anything is sent.
            Dim results() As Object = Me.Invoke("SendLetters", New Object() {vendorId, parentId, isParentEvent, FollowupActivityTypeId, documentFileName, isGroupLetter, vendorLetterType, eventDate, eventDescription, eventSubType, letterDescription})
            ' Element 0 is the reply's SendLettersResult value, converted to String as for the
            ' other operations.
            Return CType(results(0),String)
        End Function
        
    End Class
    
End Namespace
