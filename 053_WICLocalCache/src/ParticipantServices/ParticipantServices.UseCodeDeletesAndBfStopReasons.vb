' Adds remote operations to the partial ParticipantServices SOAP client: a USDA database check,
' deletes of local and state use captions and codes, a delete of an incomplete cert, deletes of Bf
' stop reasons, and an organization in-use query. Most operations come in three forms, and all of
' them go through the SoapHttpClientProtocol base: a blocking call through Invoke, a Begin/End
' pair over BeginInvoke and EndInvoke, and event-based Async overloads over InvokeAsync. In the
' event-based path, a per-operation callback field is filled on first use. The base class calls
' that callback when the reply arrives, and it copies the InvokeCompletedEventArgs into the event
' arguments before raising the matching Completed event. Arguments travel by position in an Object
' array whose order must match the server's parameter order, and each string-returning operation
' reads its answer from the first slot of the returned array.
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
        Public Function EndCheckUSDADatabase(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke blocks until the request started by the matching BeginInvoke has finished,
            ' and any SOAP fault or transport error from that request is rethrown here rather than
            ' in the callback. The IAsyncResult passed in must be the one that Begin call
            ' returned.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Slot 0 of the results array holds the operation's return value; if the response
            ' carries no value, CType turns Nothing into a Nothing string rather than an empty
            ' one.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CheckUSDADatabaseAsync(ByVal databaseServer As String, ByVal databaseName As String, ByVal userId As String, ByVal password As String)
            ' Forwards a Nothing user state, so handlers of the Completed event see Nothing in
            ' UserState and cannot tell concurrent calls made through this overload apart.
            Me.CheckUSDADatabaseAsync(databaseServer, databaseName, userId, password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CheckUSDADatabaseAsync(ByVal databaseServer As String, ByVal databaseName As String, ByVal userId As String, ByVal password As String, ByVal userState As Object)
            ' The completion delegate is created only on the first async call and is cached in a
            ' field, so every later call passes the same delegate instance to the base class.
            If (Me.CheckUSDADatabaseOperationCompleted Is Nothing) Then
                Me.CheckUSDADatabaseOperationCompleted = AddressOf Me.OnCheckUSDADatabaseOperationCompleted
            End If
            ' InvokeAsync returns at once, and the four connection values go out as ordinary SOAP
            ' arguments in this order. The base class posts the callback through the
            ' synchronization context captured at this call, so in a UI application the Completed
            ' event is raised on the thread that started the call.
            Me.InvokeAsync("CheckUSDADatabase", New Object() {databaseServer, databaseName, userId, password}, Me.CheckUSDADatabaseOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once per finished InvokeAsync call, whether it succeeded, faulted or was cancelled;
        ''' arg is always the base class's InvokeCompletedEventArgs.
        ''' </summary>
        Private Sub OnCheckUSDADatabaseOperationCompleted(ByVal arg As Object)
            ' CheckUSDADatabaseCompletedEvent is the backing delegate that Visual Basic generates
            ' for the CheckUSDADatabaseCompleted event. When nobody has subscribed, no event args
            ' are built, and any error from the call goes unobserved.
            If (Not (Me.CheckUSDADatabaseCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState pass through unchanged, so a faulted
                ' call reaches subscribers through the Error property instead of throwing on this
                ' thread.
                RaiseEvent CheckUSDADatabaseCompleted(Me, New CheckUSDADatabaseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/DeleteLocalUseCaption", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteLocalUseCaption(ByVal localUseCaption As String) As String
            ' Invoke blocks for the whole HTTP round trip and throws on a SOAP fault or network
            ' failure. The name string must match this method's own name, because the base class
            ' finds the SoapDocumentMethod and CompressionSoapExtension attributes by looking the
            ' method up under that name.
            Dim results() As Object = Me.Invoke("DeleteLocalUseCaption", New Object() {localUseCaption})
            ' As in the other string-returning operations, the first element of the results array
            ' holds the wrapped response value.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDeleteLocalUseCaption(ByVal localUseCaption As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the same request without blocking. The optional callback runs on a background
            ' thread when the reply arrives, and it has to call EndDeleteLocalUseCaption with the
            ' returned IAsyncResult to collect the string or the error.
            Return Me.BeginInvoke("DeleteLocalUseCaption", New Object() {localUseCaption}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDeleteLocalUseCaption(ByVal asyncResult As System.IAsyncResult) As String
            ' Calling this before the request has completed simply waits for it, so it is also
            ' usable as a blocking join after BeginDeleteLocalUseCaption.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteLocalUseCaptionAsync(ByVal localUseCaption As String)
            ' Delegates to the two-argument overload with no user state; both overloads share the
            ' same cached callback and event.
            Me.DeleteLocalUseCaptionAsync(localUseCaption, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteLocalUseCaptionAsync(ByVal localUseCaption As String, ByVal userState As Object)
            ' The field is never reset after the first assignment, so the test only costs an
            ' allocation on the very first DeleteLocalUseCaptionAsync call.
            If (Me.DeleteLocalUseCaptionOperationCompleted Is Nothing) Then
                Me.DeleteLocalUseCaptionOperationCompleted = AddressOf Me.OnDeleteLocalUseCaptionOperationCompleted
            End If
            ' The base class stores userState with the pending call and returns it in the
            ' Completed args, which lets a single handler match each reply to its request when
            ' several deletes are outstanding.
            Me.InvokeAsync("DeleteLocalUseCaption", New Object() {localUseCaption}, Me.DeleteLocalUseCaptionOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for DeleteLocalUseCaptionAsync; the base class calls it after the
        ''' response has been deserialized, or after the failure has been captured.
        ''' </summary>
        Private Sub OnDeleteLocalUseCaptionOperationCompleted(ByVal arg As Object)
            ' Without a subscriber, the returned string and any exception are dropped here; attach
            ' the handler before calling DeleteLocalUseCaptionAsync.
            If (Not (Me.DeleteLocalUseCaptionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The args constructor receives the raw Results array, so the returned string is
                ' still at index 0 inside it.
                RaiseEvent DeleteLocalUseCaptionCompleted(Me, New DeleteLocalUseCaptionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/DeleteConfirmStateUseCaption", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function DeleteConfirmStateUseCaption(ByVal stateUseCaption As String) As String
            ' The attributes on this method are listed in the opposite order from the previous
            ' method, which makes no difference. Because the parameter style is Wrapped, the
            ' argument is sent as a child element named stateUseCaption inside a
            ' DeleteConfirmStateUseCaption element, so renaming this parameter changes the XML the
            ' server receives.
            Dim results() As Object = Me.Invoke("DeleteConfirmStateUseCaption", New Object() {stateUseCaption})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDeleteConfirmStateUseCaption(ByVal stateUseCaption As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Parameter order in the array is significant: the base class maps element 0 to the
            ' first declared parameter of DeleteConfirmStateUseCaption when it serializes the
            ' request.
            Return Me.BeginInvoke("DeleteConfirmStateUseCaption", New Object() {stateUseCaption}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDeleteConfirmStateUseCaption(ByVal asyncResult As System.IAsyncResult) As String
            ' Must be called exactly once per Begin call to release the request and surface its
            ' outcome.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteConfirmStateUseCaptionAsync(ByVal stateUseCaption As String)
            ' Convenience overload; supplying a distinct userState through the other overload is
            ' the only way to tell overlapping calls apart in the handler.
            Me.DeleteConfirmStateUseCaptionAsync(stateUseCaption, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteConfirmStateUseCaptionAsync(ByVal stateUseCaption As String, ByVal userState As Object)
            ' Lazily fills the DeleteConfirmStateUseCaption callback field.
            If (Me.DeleteConfirmStateUseCaptionOperationCompleted Is Nothing) Then
                Me.DeleteConfirmStateUseCaptionOperationCompleted = AddressOf Me.OnDeleteConfirmStateUseCaptionOperationCompleted
            End If
            ' Completion is reported only through DeleteConfirmStateUseCaptionCompleted; this Sub
            ' itself never throws for a server-side fault.
            Me.InvokeAsync("DeleteConfirmStateUseCaption", New Object() {stateUseCaption}, Me.DeleteConfirmStateUseCaptionOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the base class's untyped callback argument into the typed completion event for
        ''' this operation.
        ''' </summary>
        Private Sub OnDeleteConfirmStateUseCaptionOperationCompleted(ByVal arg As Object)
            ' Reads Visual Basic's hidden event field directly, because RaiseEvent gives no way to
            ' ask whether handlers exist.
            If (Not (Me.DeleteConfirmStateUseCaptionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Cancelled is True only when the call was aborted through the base class's
                ' cancellation support, and in that case Results should not be relied on.
                RaiseEvent DeleteConfirmStateUseCaptionCompleted(Me, New DeleteConfirmStateUseCaptionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/DeleteConfirmStateUseCode", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteConfirmStateUseCode(ByVal stateUseCode As String) As String
            ' Same call shape as the caption delete, but keyed by a code string. The string is
            ' sent exactly as given, so no trimming or checking happens on this side.
            Dim results() As Object = Me.Invoke("DeleteConfirmStateUseCode", New Object() {stateUseCode})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDeleteConfirmStateUseCode(ByVal stateUseCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The state argument is returned unchanged as AsyncState on the IAsyncResult, so a
            ' callback can recover its context from there.
            Return Me.BeginInvoke("DeleteConfirmStateUseCode", New Object() {stateUseCode}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDeleteConfirmStateUseCode(ByVal asyncResult As System.IAsyncResult) As String
            ' Any exception thrown here belongs to the request identified by asyncResult, not to
            ' any later call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteConfirmStateUseCodeAsync(ByVal stateUseCode As String)
            ' Passes Nothing as the user state to the full overload.
            Me.DeleteConfirmStateUseCodeAsync(stateUseCode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteConfirmStateUseCodeAsync(ByVal stateUseCode As String, ByVal userState As Object)
            ' First call creates the delegate; later calls go straight to InvokeAsync.
            If (Me.DeleteConfirmStateUseCodeOperationCompleted Is Nothing) Then
                Me.DeleteConfirmStateUseCodeOperationCompleted = AddressOf Me.OnDeleteConfirmStateUseCodeOperationCompleted
            End If
            ' Queues the request and returns at once; the outcome arrives only through the
            ' DeleteConfirmStateUseCodeCompleted event.
            Me.InvokeAsync("DeleteConfirmStateUseCode", New Object() {stateUseCode}, Me.DeleteConfirmStateUseCodeOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Marshalled back by the base class, so handlers run in the context captured when
        ''' DeleteConfirmStateUseCodeAsync was called.
        ''' </summary>
        Private Sub OnDeleteConfirmStateUseCodeOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteConfirmStateUseCodeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the outcome in DeleteConfirmStateUseCodeCompletedEventArgs and raises the
                ' event.
                RaiseEvent DeleteConfirmStateUseCodeCompleted(Me, New DeleteConfirmStateUseCodeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/DeleteConfirmLocalUseCaption", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteConfirmLocalUseCaption(ByVal LocalUseCaption As String) As String
            ' The parameter is spelled LocalUseCaption with a capital L, so the wrapped request
            ' element is LocalUseCaption rather than localUseCaption. XML names are
            ' case-sensitive, so the server must expect that exact spelling.
            Dim results() As Object = Me.Invoke("DeleteConfirmLocalUseCaption", New Object() {LocalUseCaption})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDeleteConfirmLocalUseCaption(ByVal LocalUseCaption As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the same capitalised element name as the blocking call, because both paths
            ' serialize from the attributes of DeleteConfirmLocalUseCaption.
            Return Me.BeginInvoke("DeleteConfirmLocalUseCaption", New Object() {LocalUseCaption}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDeleteConfirmLocalUseCaption(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the same string the blocking DeleteConfirmLocalUseCaption would have
            ' returned for this request.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteConfirmLocalUseCaptionAsync(ByVal LocalUseCaption As String)
            ' Forwards with a Nothing state, so handlers see Nothing in UserState for calls made
            ' through this overload.
            Me.DeleteConfirmLocalUseCaptionAsync(LocalUseCaption, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteConfirmLocalUseCaptionAsync(ByVal LocalUseCaption As String, ByVal userState As Object)
            ' Shares one cached callback across all calls of this operation.
            If (Me.DeleteConfirmLocalUseCaptionOperationCompleted Is Nothing) Then
                Me.DeleteConfirmLocalUseCaptionOperationCompleted = AddressOf Me.OnDeleteConfirmLocalUseCaptionOperationCompleted
            End If
            ' The callback passed here is the cached field, not a new AddressOf, so repeated calls
            ' allocate no extra delegates.
            Me.InvokeAsync("DeleteConfirmLocalUseCaption", New Object() {LocalUseCaption}, Me.DeleteConfirmLocalUseCaptionOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs after DeleteConfirmLocalUseCaption finishes in the background.
        ''' </summary>
        Private Sub OnDeleteConfirmLocalUseCaptionOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteConfirmLocalUseCaptionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Subscribers must check Error before using the result, because a failed call
                ' still raises this event.
                RaiseEvent DeleteConfirmLocalUseCaptionCompleted(Me, New DeleteConfirmLocalUseCaptionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/DeleteConfirmLocalUseCode", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function DeleteConfirmLocalUseCode(ByVal LocalUseCode As String) As String
            ' Like DeleteConfirmLocalUseCaption, the parameter starts with a capital letter, so
            ' the wrapped element is named LocalUseCode, while DeleteLocalUseCode below sends
            ' localUseCode.
            Dim results() As Object = Me.Invoke("DeleteConfirmLocalUseCode", New Object() {LocalUseCode})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDeleteConfirmLocalUseCode(ByVal LocalUseCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Object array holds one element, which maps to the single LocalUseCode parameter.
            Return Me.BeginInvoke("DeleteConfirmLocalUseCode", New Object() {LocalUseCode}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDeleteConfirmLocalUseCode(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows a SoapException when the server reported a fault for this request.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteConfirmLocalUseCodeAsync(ByVal LocalUseCode As String)
            ' Same value as the full overload, with no user state.
            Me.DeleteConfirmLocalUseCodeAsync(LocalUseCode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteConfirmLocalUseCodeAsync(ByVal LocalUseCode As String, ByVal userState As Object)
            ' Fills the DeleteConfirmLocalUseCode callback field only once.
            If (Me.DeleteConfirmLocalUseCodeOperationCompleted Is Nothing) Then
                Me.DeleteConfirmLocalUseCodeOperationCompleted = AddressOf Me.OnDeleteConfirmLocalUseCodeOperationCompleted
            End If
            ' The request goes out asynchronously; this Sub returns before the server has replied.
            Me.InvokeAsync("DeleteConfirmLocalUseCode", New Object() {LocalUseCode}, Me.DeleteConfirmLocalUseCodeOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback that maps the untyped base-class argument to
        ''' DeleteConfirmLocalUseCodeCompleted.
        ''' </summary>
        Private Sub OnDeleteConfirmLocalUseCodeOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteConfirmLocalUseCodeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards all four outcome values unchanged into the typed args.
                RaiseEvent DeleteConfirmLocalUseCodeCompleted(Me, New DeleteConfirmLocalUseCodeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/DeleteLocalUseCode", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function DeleteLocalUseCode(ByVal localUseCode As String) As String
            ' The parameter here is lower-case localUseCode, so its request element differs in
            ' case from the one DeleteConfirmLocalUseCode sends.
            Dim results() As Object = Me.Invoke("DeleteLocalUseCode", New Object() {localUseCode})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDeleteLocalUseCode(ByVal localUseCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form of DeleteLocalUseCode; pair it with EndDeleteLocalUseCode.
            Return Me.BeginInvoke("DeleteLocalUseCode", New Object() {localUseCode}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDeleteLocalUseCode(ByVal asyncResult As System.IAsyncResult) As String
            ' Collects the string result, or throws the stored failure.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteLocalUseCodeAsync(ByVal localUseCode As String)
            ' Overload without user state; its calls cannot be told apart in the handler.
            Me.DeleteLocalUseCodeAsync(localUseCode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteLocalUseCodeAsync(ByVal localUseCode As String, ByVal userState As Object)
            ' The delegate field is filled the first time any DeleteLocalUseCodeAsync overload
            ' runs.
            If (Me.DeleteLocalUseCodeOperationCompleted Is Nothing) Then
                Me.DeleteLocalUseCodeOperationCompleted = AddressOf Me.OnDeleteLocalUseCodeOperationCompleted
            End If
            ' Starts the DeleteLocalUseCode request in the background and returns immediately.
            Me.InvokeAsync("DeleteLocalUseCode", New Object() {localUseCode}, Me.DeleteLocalUseCodeOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Called by the base class when the request ends in any state.
        ''' </summary>
        Private Sub OnDeleteLocalUseCodeOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteLocalUseCodeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises DeleteLocalUseCodeCompleted with the raw results, error, cancellation
                ' flag and user state.
                RaiseEvent DeleteLocalUseCodeCompleted(Me, New DeleteLocalUseCodeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/IsOrganizationInUse", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function IsOrganizationInUse(ByVal organizationId As Integer) As String
            ' The Integer is boxed into the argument array and serialized as XML text, so
            ' organizationId 42 is sent as an organizationId element containing 42. The answer
            ' still comes back as a String, so callers compare text rather than test a Boolean.
            Dim results() As Object = Me.Invoke("IsOrganizationInUse", New Object() {organizationId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginIsOrganizationInUse(ByVal organizationId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Integer is boxed here just as in the blocking call, so both paths send identical
            ' XML.
            Return Me.BeginInvoke("IsOrganizationInUse", New Object() {organizationId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndIsOrganizationInUse(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the same String answer as IsOrganizationInUse.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub IsOrganizationInUseAsync(ByVal organizationId As Integer)
            ' Uses no user state.
            Me.IsOrganizationInUseAsync(organizationId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub IsOrganizationInUseAsync(ByVal organizationId As Integer, ByVal userState As Object)
            ' Creates the IsOrganizationInUse callback delegate once.
            If (Me.IsOrganizationInUseOperationCompleted Is Nothing) Then
                Me.IsOrganizationInUseOperationCompleted = AddressOf Me.OnIsOrganizationInUseOperationCompleted
            End If
            ' Queues the in-use query; the answer arrives only through
            ' IsOrganizationInUseCompleted.
            Me.InvokeAsync("IsOrganizationInUse", New Object() {organizationId}, Me.IsOrganizationInUseOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for the in-use query.
        ''' </summary>
        Private Sub OnIsOrganizationInUseOperationCompleted(ByVal arg As Object)
            If (Not (Me.IsOrganizationInUseCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args receive the raw Results array, with the answer string at index 0.
                RaiseEvent IsOrganizationInUseCompleted(Me, New IsOrganizationInUseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/DeleteIncompleteCert", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteIncompleteCert(ByVal stateWicId As String) As String
            ' Sends stateWicId as a string even when it looks numeric, so leading zeros or other
            ' formatting reach the server unchanged.
            Dim results() As Object = Me.Invoke("DeleteIncompleteCert", New Object() {stateWicId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDeleteIncompleteCert(ByVal stateWicId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form of DeleteIncompleteCert; the IAsyncResult must later go to
            ' EndDeleteIncompleteCert.
            Return Me.BeginInvoke("DeleteIncompleteCert", New Object() {stateWicId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDeleteIncompleteCert(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks if the delete has not finished yet, then returns the server's string.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteIncompleteCertAsync(ByVal stateWicId As String)
            ' Forwards with a Nothing state.
            Me.DeleteIncompleteCertAsync(stateWicId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteIncompleteCertAsync(ByVal stateWicId As String, ByVal userState As Object)
            ' Caches the DeleteIncompleteCert callback on first use.
            If (Me.DeleteIncompleteCertOperationCompleted Is Nothing) Then
                Me.DeleteIncompleteCertOperationCompleted = AddressOf Me.OnDeleteIncompleteCertOperationCompleted
            End If
            ' Returns before the delete has run on the server.
            Me.InvokeAsync("DeleteIncompleteCert", New Object() {stateWicId}, Me.DeleteIncompleteCertOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the background DeleteIncompleteCert call completes or fails.
        ''' </summary>
        Private Sub OnDeleteIncompleteCertOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteIncompleteCertCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A fault during the delete appears in Error rather than being thrown.
                RaiseEvent DeleteIncompleteCertCompleted(Me, New DeleteIncompleteCertCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/DeleteChildBfStopReason", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Sub DeleteChildBfStopReason(ByVal childBfStopReason As String)
            ' The operation declares no return value, so the array that Invoke returns is
            ' discarded. Success shows only as the absence of an exception.
            Me.Invoke("DeleteChildBfStopReason", New Object() {childBfStopReason})
        End Sub
        
        '''<remarks/>
        Public Function BeginDeleteChildBfStopReason(ByVal childBfStopReason As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Still returns an IAsyncResult, even though the matching End method yields nothing.
            Return Me.BeginInvoke("DeleteChildBfStopReason", New Object() {childBfStopReason}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Sub EndDeleteChildBfStopReason(ByVal asyncResult As System.IAsyncResult)
            ' EndInvoke is still required even with nothing to return, because it is the only
            ' place a fault from this call surfaces in the Begin/End path.
            Me.EndInvoke(asyncResult)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteChildBfStopReasonAsync(ByVal childBfStopReason As String)
            ' Forwards with no user state.
            Me.DeleteChildBfStopReasonAsync(childBfStopReason, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteChildBfStopReasonAsync(ByVal childBfStopReason As String, ByVal userState As Object)
            ' Fills the callback field for DeleteChildBfStopReason.
            If (Me.DeleteChildBfStopReasonOperationCompleted Is Nothing) Then
                Me.DeleteChildBfStopReasonOperationCompleted = AddressOf Me.OnDeleteChildBfStopReasonOperationCompleted
            End If
            ' Starts the delete in the background; there is no result value to wait for.
            Me.InvokeAsync("DeleteChildBfStopReason", New Object() {childBfStopReason}, Me.DeleteChildBfStopReasonOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for the void delete.
        ''' </summary>
        Private Sub OnDeleteChildBfStopReasonOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteChildBfStopReasonCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' With no result to carry, the plain AsyncCompletedEventArgs is used, and
                ' invokeArgs.Results is not passed on.
                RaiseEvent DeleteChildBfStopReasonCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/DeletePostpartumInfantBfStopReason", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub DeletePostpartumInfantBfStopReason(ByVal postpartumInfantBfStopReason As String)
            ' Another void operation: nothing is returned, and a thrown exception is the only sign
            ' of failure.
            Me.Invoke("DeletePostpartumInfantBfStopReason", New Object() {postpartumInfantBfStopReason})
        End Sub
        
        '''<remarks/>
        Public Function BeginDeletePostpartumInfantBfStopReason(ByVal postpartumInfantBfStopReason As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form of DeletePostpartumInfantBfStopReason; end it with
            ' EndDeletePostpartumInfantBfStopReason.
            Return Me.BeginInvoke("DeletePostpartumInfantBfStopReason", New Object() {postpartumInfantBfStopReason}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Sub EndDeletePostpartumInfantBfStopReason(ByVal asyncResult As System.IAsyncResult)
            ' Returns nothing, but rethrows any fault from the request.
            Me.EndInvoke(asyncResult)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeletePostpartumInfantBfStopReasonAsync(ByVal postpartumInfantBfStopReason As String)
            ' Forwards with a Nothing user state.
            Me.DeletePostpartumInfantBfStopReasonAsync(postpartumInfantBfStopReason, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeletePostpartumInfantBfStopReasonAsync(ByVal postpartumInfantBfStopReason As String, ByVal userState As Object)
            ' The callback delegate is created only on the first call.
            If (Me.DeletePostpartumInfantBfStopReasonOperationCompleted Is Nothing) Then
                Me.DeletePostpartumInfantBfStopReasonOperationCompleted = AddressOf Me.OnDeletePostpartumInfantBfStopReasonOperationCompleted
            End If
            ' Queues the delete; the outcome is reported through the delegate cached in
            ' DeletePostpartumInfantBfStopReasonOperationCompleted.
            Me.InvokeAsync("DeletePostpartumInfantBfStopReason", New Object() {postpartumInfantBfStopReason}, Me.DeletePostpartumInfantBfStopReasonOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
