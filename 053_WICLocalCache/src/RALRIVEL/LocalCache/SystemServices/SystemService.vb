' Client-side SOAP proxy that sends each call to a remote service as a document-literal, wrapped
' message and returns the reply as one string, including for the save operations, which take their
' input as XML text. Every operation is exposed three ways over the inherited
' SoapHttpClientProtocol plumbing: a blocking call through Invoke, a Begin/End pair over
' BeginInvoke and EndInvoke, and an event-based pair of Async overloads over InvokeAsync. On the
' event-based path, each operation builds its completion delegate once, caches it in a field and
' hands it to InvokeAsync. When the reply arrives, that delegate wraps the
' InvokeCompletedEventArgs in an operation-specific args object and raises the matching Completed
' event. The operation name string given to Invoke, BeginInvoke and InvokeAsync must match the
' proxy method that carries the SoapDocumentMethod attribute, because the base class looks up the
' message metadata by that name.
Option Strict Off
Option Explicit On

Imports WIC.LocalCache
Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace Global.WIC.LocalCache.SystemServices
    
    Partial Public Class SystemService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Event GetContactCompleted As GetContactCompletedEventHandler
        
        '''<remarks/>
        Public Event GetContactCrossRefCompleted As GetContactCrossRefCompletedEventHandler
        
        '''<remarks/>
        Public Event GetContactCrossRefsCompleted As GetContactCrossRefsCompletedEventHandler
        
        '''<remarks/>
        Public Event GetContactsByNameCompleted As GetContactsByNameCompletedEventHandler
        
        '''<remarks/>
        Public Event SaveContactCompleted As SaveContactCompletedEventHandler
        
        '''<remarks/>
        Public Event GetAddressCompleted As GetAddressCompletedEventHandler
        
        '''<remarks/>
        Public Event GetAddressCrossRefCompleted As GetAddressCrossRefCompletedEventHandler
        
        '''<remarks/>
        Public Event GetAddressCrossRefsCompleted As GetAddressCrossRefsCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Ralrivel.Services/SystemService/GetContact", RequestNamespace:="http://localhost/Ralrivel.Services/SystemService", ResponseNamespace:="http://localhost/Ralrivel.Services/SystemService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function GetContact(ByVal ContactID As Integer) As String
            ' Invoke blocks until the response arrives. It serializes the object array by position
            ' against this method's parameter list and throws a SoapException when the service
            ' answers with a fault, so nothing is returned in that case.
            Dim results() As Object = Me.Invoke("GetContact", New Object() {ContactID})
            ' The response is wrapped and has no out parameters, so its return value is the only
            ' element of the array and sits at index 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetContact(ByVal ContactID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Returns at once without waiting for the reply. The callback runs when the call
            ' completes, and asyncState comes back as IAsyncResult.AsyncState so the caller can
            ' tell its calls apart.
            Return Me.BeginInvoke("GetContact", New Object() {ContactID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetContact(ByVal asyncResult As System.IAsyncResult) As String
            ' Must be given the IAsyncResult that BeginGetContact returned. EndInvoke waits if the
            ' call has not finished yet and rethrows any fault or transport error here, not in the
            ' callback.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same single-element unpacking as the blocking GetContact, so both paths give the
            ' caller the same string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetContactAsync(ByVal ContactID As Integer)
            ' Passing Nothing as userState means the completion args carry no caller token, so
            ' overlapping GetContact calls cannot be told apart in the event handler.
            Me.GetContactAsync(ContactID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetContactAsync(ByVal ContactID As Integer, ByVal userState As Object)
            ' The delegate is built on the first call and reused by every later GetContactAsync
            ' call on this instance; the check only avoids allocating a new delegate each time.
            If (Me.GetContactOperationCompleted Is Nothing) Then
                Me.GetContactOperationCompleted = AddressOf Me.OnGetContactOperationCompleted
            End If
            ' InvokeAsync returns immediately. On completion the base class calls the cached
            ' delegate with an InvokeCompletedEventArgs, posting it through the synchronization
            ' context captured by AsyncOperationManager when the call started, so handlers of a UI
            ' caller run on its thread.
            Me.InvokeAsync("GetContact", New Object() {ContactID}, Me.GetContactOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when a GetContactAsync call finishes. The arg parameter is typed Object because it
        ''' arrives through a SendOrPostCallback, so the cast below relies on the base class always
        ''' passing an InvokeCompletedEventArgs.
        ''' </summary>
        Private Sub OnGetContactOperationCompleted(ByVal arg As Object)
            ' GetContactCompletedEvent is the backing field that VB generates for the event. When
            ' no handler is attached, the result, including any error, is dropped without notice.
            If (Not (Me.GetContactCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed on unchanged. A handler
                ' should check Error and Cancelled before reading the result, because after a
                ' fault or cancellation Results holds no reply.
                RaiseEvent GetContactCompleted(Me, New GetContactCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(), _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Ralrivel.Services/SystemService/GetContactCrossRef", RequestNamespace:="http://localhost/Ralrivel.Services/SystemService", ResponseNamespace:="http://localhost/Ralrivel.Services/SystemService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetContactCrossRef(ByVal ContactCrossRefID As Integer) As String
            ' Same blocking path as GetContact. With literal wrapped binding the ID travels as an
            ' element named after the parameter, so renaming ContactCrossRefID changes the element
            ' name the service receives.
            Dim results() As Object = Me.Invoke("GetContactCrossRef", New Object() {ContactCrossRefID})
            ' A nil or absent return element deserializes to Nothing, and CType passes Nothing
            ' through as a Nothing string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetContactCrossRef(ByVal ContactCrossRefID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The argument array must list values in the same order as the parameters of
            ' GetContactCrossRef, since EndInvoke and serialization use that method's metadata.
            Return Me.BeginInvoke("GetContactCrossRef", New Object() {ContactCrossRefID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetContactCrossRef(ByVal asyncResult As System.IAsyncResult) As String
            ' Pairs only with BeginGetContactCrossRef. Calling it blocks the thread until the
            ' response is complete.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetContactCrossRefAsync(ByVal ContactCrossRefID As Integer)
            ' Convenience overload that delegates with no user state. Completion is reported only
            ' through GetContactCrossRefCompleted.
            Me.GetContactCrossRefAsync(ContactCrossRefID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetContactCrossRefAsync(ByVal ContactCrossRefID As Integer, ByVal userState As Object)
            ' Lazily created delegate shared by every GetContactCrossRefAsync call. It points at
            ' OnGetContactCrossRefOperationCompleted so the generic completion can be turned into
            ' the typed event.
            If (Me.GetContactCrossRefOperationCompleted Is Nothing) Then
                Me.GetContactCrossRefOperationCompleted = AddressOf Me.OnGetContactCrossRefOperationCompleted
            End If
            ' The userState given here reappears as UserState on the event args, which is how a
            ' handler matches a reply to the request that caused it.
            Me.InvokeAsync("GetContactCrossRef", New Object() {ContactCrossRefID}, Me.GetContactCrossRefOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetContactCrossRefOperationCompleted(ByVal arg As Object)
            ' The event is raised only if at least one handler is attached; otherwise the
            ' completion is ignored.
            If (Not (Me.GetContactCrossRefCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args object receives the raw Results array; the string reply is at
                ' index 0, as in the blocking call.
                RaiseEvent GetContactCrossRefCompleted(Me, New GetContactCrossRefCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Ralrivel.Services/SystemService/GetContactCrossRefs", RequestNamespace:="http://localhost/Ralrivel.Services/SystemService", ResponseNamespace:="http://localhost/Ralrivel.Services/SystemService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function GetContactCrossRefs(ByVal TableName As String, ByVal TableKey As Integer) As String
            ' TableName and TableKey are sent in this order as two child elements of the request
            ' wrapper. Swapping them in the array would put a String into the Integer slot and
            ' fail during serialization.
            Dim results() As Object = Me.Invoke("GetContactCrossRefs", New Object() {TableName, TableKey})
            ' The cross-reference list comes back as a single string, not as typed objects, so any
            ' parsing is left to the caller.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetContactCrossRefs(ByVal TableName As String, ByVal TableKey As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same two-value array as the blocking call; the callback and asyncState are only
            ' passed through to the base class.
            Return Me.BeginInvoke("GetContactCrossRefs", New Object() {TableName, TableKey}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetContactCrossRefs(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any SOAP fault from the GetContactCrossRefs call, so callers of the
            ' Begin/End pair must catch it here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetContactCrossRefsAsync(ByVal TableName As String, ByVal TableKey As Integer)
            ' Calls the three-argument overload with Nothing as userState.
            Me.GetContactCrossRefsAsync(TableName, TableKey, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetContactCrossRefsAsync(ByVal TableName As String, ByVal TableKey As Integer, ByVal userState As Object)
            ' One cached delegate per operation keeps each operation's completion routed to its
            ' own event even when several operations run at once.
            If (Me.GetContactCrossRefsOperationCompleted Is Nothing) Then
                Me.GetContactCrossRefsOperationCompleted = AddressOf Me.OnGetContactCrossRefsOperationCompleted
            End If
            ' The parameters are boxed into the array in signature order before the asynchronous
            ' send.
            Me.InvokeAsync("GetContactCrossRefs", New Object() {TableName, TableKey}, Me.GetContactCrossRefsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetContactCrossRefsOperationCompleted(ByVal arg As Object)
            ' Checks for subscribers first, so the cast and args allocation are skipped when
            ' nobody listens.
            If (Not (Me.GetContactCrossRefsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the base-class completion data in the operation-specific args type before
                ' raising GetContactCrossRefsCompleted.
                RaiseEvent GetContactCrossRefsCompleted(Me, New GetContactCrossRefsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(), _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Ralrivel.Services/SystemService/GetContactsByName", RequestNamespace:="http://localhost/Ralrivel.Services/SystemService", ResponseNamespace:="http://localhost/Ralrivel.Services/SystemService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetContactsByName(ByVal Salutation As String, ByVal FirstName As String, ByVal MiddleInitial As String, ByVal LastName As String, ByVal Suffix As String) As String
            ' The five name parts go out in the fixed order Salutation, FirstName, MiddleInitial,
            ' LastName, Suffix, matching the method signature. Each becomes its own string element
            ' in the request.
            Dim results() As Object = Me.Invoke("GetContactsByName", New Object() {Salutation, FirstName, MiddleInitial, LastName, Suffix})
            ' Whatever matches the service found are returned as one string; this proxy does no
            ' filtering or parsing of the reply.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetContactsByName(ByVal Salutation As String, ByVal FirstName As String, ByVal MiddleInitial As String, ByVal LastName As String, ByVal Suffix As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Passes the same five-value array as the blocking overload, so both paths build
            ' identical requests.
            Return Me.BeginInvoke("GetContactsByName", New Object() {Salutation, FirstName, MiddleInitial, LastName, Suffix}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetContactsByName(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the string reply of the GetContactsByName call started by the matching Begin
            ' method.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetContactsByNameAsync(ByVal Salutation As String, ByVal FirstName As String, ByVal MiddleInitial As String, ByVal LastName As String, ByVal Suffix As String)
            ' Forwards with no user state, so replies to several outstanding name searches all
            ' arrive without a distinguishing token.
            Me.GetContactsByNameAsync(Salutation, FirstName, MiddleInitial, LastName, Suffix, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetContactsByNameAsync(ByVal Salutation As String, ByVal FirstName As String, ByVal MiddleInitial As String, ByVal LastName As String, ByVal Suffix As String, ByVal userState As Object)
            ' Assigned once and then reused; the delegate field is shared across every
            ' GetContactsByNameAsync call on this instance.
            If (Me.GetContactsByNameOperationCompleted Is Nothing) Then
                Me.GetContactsByNameOperationCompleted = AddressOf Me.OnGetContactsByNameOperationCompleted
            End If
            ' Starts the non-blocking send with the five name parts and registers the cached
            ' delegate for completion.
            Me.InvokeAsync("GetContactsByName", New Object() {Salutation, FirstName, MiddleInitial, LastName, Suffix}, Me.GetContactsByNameOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetContactsByNameOperationCompleted(ByVal arg As Object)
            ' When no handler is subscribed, the reply and any error are discarded.
            If (Not (Me.GetContactsByNameCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised through the captured synchronization context; UserState is the value
                ' passed to the six-argument overload.
                RaiseEvent GetContactsByNameCompleted(Me, New GetContactsByNameCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Ralrivel.Services/SystemService/SaveContact", RequestNamespace:="http://localhost/Ralrivel.Services/SystemService", ResponseNamespace:="http://localhost/Ralrivel.Services/SystemService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function SaveContact(ByVal ContactXML As String) As String
            ' ContactXML is a String parameter, so the serializer escapes it as text content of
            ' one element rather than embedding it as child XML; the service receives the markup
            ' as a string value.
            Dim results() As Object = Me.Invoke("SaveContact", New Object() {ContactXML})
            ' The service reply to the save is returned as text; what it contains is defined by
            ' the service, not by this proxy.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveContact(ByVal ContactXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the save without blocking; the XML text is sent exactly as given.
            Return Me.BeginInvoke("SaveContact", New Object() {ContactXML}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveContact(ByVal asyncResult As System.IAsyncResult) As String
            ' Fault details from a failed save surface as an exception thrown here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveContactAsync(ByVal ContactXML As String)
            ' Forwards with Nothing as userState to the overload that does the work.
            Me.SaveContactAsync(ContactXML, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveContactAsync(ByVal ContactXML As String, ByVal userState As Object)
            ' The completion delegate for saves is created on first use and kept for later
            ' SaveContactAsync calls.
            If (Me.SaveContactOperationCompleted Is Nothing) Then
                Me.SaveContactOperationCompleted = AddressOf Me.OnSaveContactOperationCompleted
            End If
            ' Queues the save request. The method returns before the service has processed it, so
            ' callers must wait for SaveContactCompleted before relying on the outcome.
            Me.InvokeAsync("SaveContact", New Object() {ContactXML}, Me.SaveContactOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveContactOperationCompleted(ByVal arg As Object)
            ' Completion is reported only if a SaveContactCompleted handler exists, so a save with
            ' no listener gives no sign of success or failure.
            If (Not (Me.SaveContactCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error is passed along, so a handler learns of a failed save only by inspecting
                ' it.
                RaiseEvent SaveContactCompleted(Me, New SaveContactCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(), _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Ralrivel.Services/SystemService/GetAddress", RequestNamespace:="http://localhost/Ralrivel.Services/SystemService", ResponseNamespace:="http://localhost/Ralrivel.Services/SystemService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetAddress(ByVal AddressID As Integer) As String
            ' Blocking request for one address by its integer ID; it follows the same Invoke,
            ' unpack and cast path as GetContact.
            Dim results() As Object = Me.Invoke("GetAddress", New Object() {AddressID})
            ' The single return value at index 0 holds the address data as a string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetAddress(ByVal AddressID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The callback receives control on completion; it must call EndGetAddress to obtain
            ' the result or the error.
            Return Me.BeginInvoke("GetAddress", New Object() {AddressID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetAddress(ByVal asyncResult As System.IAsyncResult) As String
            ' Accepts only the IAsyncResult from BeginGetAddress.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetAddressAsync(ByVal AddressID As Integer)
            ' Delegates to the two-argument overload with no user state.
            Me.GetAddressAsync(AddressID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetAddressAsync(ByVal AddressID As Integer, ByVal userState As Object)
            ' One cached completion delegate per instance for GetAddress.
            If (Me.GetAddressOperationCompleted Is Nothing) Then
                Me.GetAddressOperationCompleted = AddressOf Me.OnGetAddressOperationCompleted
            End If
            ' Sends the address ID asynchronously; the reply arrives through GetAddressCompleted.
            Me.InvokeAsync("GetAddress", New Object() {AddressID}, Me.GetAddressOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAddressOperationCompleted(ByVal arg As Object)
            ' Skips the cast and event when the backing field for GetAddressCompleted is empty.
            If (Not (Me.GetAddressCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Copies the four completion values into the typed args for address results.
                RaiseEvent GetAddressCompleted(Me, New GetAddressCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(), _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Ralrivel.Services/SystemService/GetAddressCrossRef", RequestNamespace:="http://localhost/Ralrivel.Services/SystemService", ResponseNamespace:="http://localhost/Ralrivel.Services/SystemService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetAddressCrossRef(ByVal AddressCrossRefID As Integer) As String
            ' The address cross-reference ID is sent as one integer element named after the
            ' parameter.
            Dim results() As Object = Me.Invoke("GetAddressCrossRef", New Object() {AddressCrossRefID})
            ' Unpacks the single string return value.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetAddressCrossRef(ByVal AddressCrossRefID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking variant of GetAddressCrossRef with the same one-value argument array.
            Return Me.BeginInvoke("GetAddressCrossRef", New Object() {AddressCrossRefID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetAddressCrossRef(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for and returns the reply of the matching BeginGetAddressCrossRef call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetAddressCrossRefAsync(ByVal AddressCrossRefID As Integer)
            ' Forwards with no user state.
            Me.GetAddressCrossRefAsync(AddressCrossRefID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetAddressCrossRefAsync(ByVal AddressCrossRefID As Integer, ByVal userState As Object)
            ' Lazily cached delegate, so repeated async calls do not allocate a new callback.
            If (Me.GetAddressCrossRefOperationCompleted Is Nothing) Then
                Me.GetAddressCrossRefOperationCompleted = AddressOf Me.OnGetAddressCrossRefOperationCompleted
            End If
            ' The ID and userState are handed to InvokeAsync together with the cached completion
            ' delegate.
            Me.InvokeAsync("GetAddressCrossRef", New Object() {AddressCrossRefID}, Me.GetAddressCrossRefOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAddressCrossRefOperationCompleted(ByVal arg As Object)
            ' Only raises the event when a handler is attached.
            If (Not (Me.GetAddressCrossRefCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers receive the raw result array through the typed args, together with the
                ' error and cancellation flags.
                RaiseEvent GetAddressCrossRefCompleted(Me, New GetAddressCrossRefCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(), _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Ralrivel.Services/SystemService/GetAddressCrossRefs", RequestNamespace:="http://localhost/Ralrivel.Services/SystemService", ResponseNamespace:="http://localhost/Ralrivel.Services/SystemService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetAddressCrossRefs(ByVal TableName As String, ByVal TableKey As Integer) As String
            ' Mirrors GetContactCrossRefs, but for addresses; TableKey here is an Integer, sent as
            ' an int element.
            Dim results() As Object = Me.Invoke("GetAddressCrossRefs", New Object() {TableName, TableKey})
            ' The list of address cross references comes back as one string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetAddressCrossRefs(ByVal TableName As String, ByVal TableKey As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The array order TableName, TableKey must stay aligned with the signature.
            Return Me.BeginInvoke("GetAddressCrossRefs", New Object() {TableName, TableKey}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetAddressCrossRefs(ByVal asyncResult As System.IAsyncResult) As String
            ' Any fault raised by the service for this lookup is thrown from this call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetAddressCrossRefsAsync(ByVal TableName As String, ByVal TableKey As Integer)
            ' Convenience overload with Nothing as userState.
            Me.GetAddressCrossRefsAsync(TableName, TableKey, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetAddressCrossRefsAsync(ByVal TableName As String, ByVal TableKey As Integer, ByVal userState As Object)
            ' The delegate is created on first use and then shared.
            If (Me.GetAddressCrossRefsOperationCompleted Is Nothing) Then
                Me.GetAddressCrossRefsOperationCompleted = AddressOf Me.OnGetAddressCrossRefsOperationCompleted
            End If
            ' Starts the address cross-reference lookup without blocking the caller.
            Me.InvokeAsync("GetAddressCrossRefs", New Object() {TableName, TableKey}, Me.GetAddressCrossRefsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAddressCrossRefsOperationCompleted(ByVal arg As Object)
            ' No subscriber means the completion is silently dropped.
            If (Not (Me.GetAddressCrossRefsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises GetAddressCrossRefsCompleted with the operation-specific args.
                RaiseEvent GetAddressCrossRefsCompleted(Me, New GetAddressCrossRefsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(), _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Ralrivel.Services/SystemService/SaveAddress", RequestNamespace:="http://localhost/Ralrivel.Services/SystemService", ResponseNamespace:="http://localhost/Ralrivel.Services/SystemService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function SaveAddress(ByVal AddressXML As String) As String
            ' AddressXML travels as escaped text inside one element, as ContactXML does for
            ' SaveContact.
            Dim results() As Object = Me.Invoke("SaveAddress", New Object() {AddressXML})
            ' Returns the service's textual reply to the save.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveAddress(ByVal AddressXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Asynchronous start of the address save; the XML string is not inspected on the
            ' client.
            Return Me.BeginInvoke("SaveAddress", New Object() {AddressXML}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveAddress(ByVal asyncResult As System.IAsyncResult) As String
            ' Completes the save and rethrows any fault.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveAddressAsync(ByVal AddressXML As String)
            ' Forwards without a user state token.
            Me.SaveAddressAsync(AddressXML, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveAddressAsync(ByVal AddressXML As String, ByVal userState As Object)
            ' Cached completion delegate for SaveAddressAsync calls.
            If (Me.SaveAddressOperationCompleted Is Nothing) Then
                Me.SaveAddressOperationCompleted = AddressOf Me.OnSaveAddressOperationCompleted
            End If
            ' Queues the save. Completion and any error are reported only through
            ' SaveAddressCompleted.
            Me.InvokeAsync("SaveAddress", New Object() {AddressXML}, Me.SaveAddressOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveAddressOperationCompleted(ByVal arg As Object)
            ' SaveAddressCompletedEvent is the generated backing field; when it is empty, no
            ' notice of the outcome is given.
            If (Not (Me.SaveAddressCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the error through so a handler can tell whether the address save failed.
                RaiseEvent SaveAddressCompleted(Me, New SaveAddressCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Ralrivel.Services/SystemService/SaveAddressesAndContacts", RequestNamespace:="http://localhost/Ralrivel.Services/SystemService", ResponseNamespace:="http://localhost/Ralrivel.Services/SystemService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function SaveAddressesAndContacts(ByVal DataSetXML As String) As String
            ' The whole DataSetXML string is sent as a single text element; any structure inside
            ' it is opaque to this proxy and is only serialized as text.
            Dim results() As Object = Me.Invoke("SaveAddressesAndContacts", New Object() {DataSetXML})
            ' The reply to the combined save is returned as one string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveAddressesAndContacts(ByVal DataSetXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The callback and asyncState are passed straight to BeginInvoke; the large XML
            ' payload is serialized when the request is written.
            Return Me.BeginInvoke("SaveAddressesAndContacts", New Object() {DataSetXML}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveAddressesAndContacts(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the reply, or throws the fault, of the matching combined-save call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveAddressesAndContactsAsync(ByVal DataSetXML As String)
            ' Forwards with no user state.
            Me.SaveAddressesAndContactsAsync(DataSetXML, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveAddressesAndContactsAsync(ByVal DataSetXML As String, ByVal userState As Object)
            ' The completion delegate for the combined save is built on the first call and reused
            ' afterwards.
            If (Me.SaveAddressesAndContactsOperationCompleted Is Nothing) Then
                Me.SaveAddressesAndContactsOperationCompleted = AddressOf Me.OnSaveAddressesAndContactsOperationCompleted
            End If
            ' Sends the data-set text asynchronously. The caller must not assume the save finished
            ' until SaveAddressesAndContactsCompleted fires.
            Me.InvokeAsync("SaveAddressesAndContacts", New Object() {DataSetXML}, Me.SaveAddressesAndContactsOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveAddressesAndContactsOperationCompleted(ByVal arg As Object)
            ' Raises the event only when a handler is present.
            If (Not (Me.SaveAddressesAndContactsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers must check Error before trusting that the combined save succeeded.
                RaiseEvent SaveAddressesAndContactsCompleted(Me, New SaveAddressesAndContactsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(), _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Ralrivel.Services/SystemService/GetAddressesAndContactsDataSet", RequestNamespace:="http://localhost/Ralrivel.Services/SystemService", ResponseNamespace:="http://localhost/Ralrivel.Services/SystemService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetAddressesAndContactsDataSet(ByVal TableName As String, ByVal TableKey As String) As String
            ' Unlike the cross-reference lookups, TableKey is a String here, so the key is sent as
            ' text and an integer key must be converted by the caller first.
            Dim results() As Object = Me.Invoke("GetAddressesAndContactsDataSet", New Object() {TableName, TableKey})
            ' The combined address and contact data is returned as one string for the caller to
            ' load.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetAddressesAndContactsDataSet(ByVal TableName As String, ByVal TableKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same two-string argument array as the blocking call.
            Return Me.BeginInvoke("GetAddressesAndContactsDataSet", New Object() {TableName, TableKey}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetAddressesAndContactsDataSet(ByVal asyncResult As System.IAsyncResult) As String
            ' Pairs with BeginGetAddressesAndContactsDataSet and returns its string result.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetAddressesAndContactsDataSetAsync(ByVal TableName As String, ByVal TableKey As String)
            ' Forwards with Nothing as userState.
            Me.GetAddressesAndContactsDataSetAsync(TableName, TableKey, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetAddressesAndContactsDataSetAsync(ByVal TableName As String, ByVal TableKey As String, ByVal userState As Object)
            ' One cached delegate serves every GetAddressesAndContactsDataSetAsync call on this
            ' instance.
            If (Me.GetAddressesAndContactsDataSetOperationCompleted Is Nothing) Then
                Me.GetAddressesAndContactsDataSetOperationCompleted = AddressOf Me.OnGetAddressesAndContactsDataSetOperationCompleted
            End If
            ' Starts the data-set request without blocking; the result arrives through
            ' GetAddressesAndContactsDataSetCompleted.
            Me.InvokeAsync("GetAddressesAndContactsDataSet", New Object() {TableName, TableKey}, Me.GetAddressesAndContactsDataSetOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAddressesAndContactsDataSetOperationCompleted(ByVal arg As Object)
            ' If nobody subscribes, the returned data and any error are discarded.
            If (Not (Me.GetAddressesAndContactsDataSetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the completion values in the typed args and raises
                ' GetAddressesAndContactsDataSetCompleted on the captured context.
                RaiseEvent GetAddressesAndContactsDataSetCompleted(Me, New GetAddressesAndContactsDataSetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
