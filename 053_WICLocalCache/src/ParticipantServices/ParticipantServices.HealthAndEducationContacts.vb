' Client-side calls to a remote SOAP service for saving, deleting and fetching participant-related
' records, where every payload and every reply is a plain string. Each operation is offered in
' three forms. The blocking form calls Invoke. The Begin/End pair uses the IAsyncResult pattern.
' The event-based Async form runs the request through InvokeAsync, and a private callback then
' raises a typed Completed event. The Async overload without userState forwards to the one that
' takes it, and that overload lazily creates a completion delegate kept in a per-operation field
' and reused afterwards. A Begin call must be finished by the matching End call on the same
' IAsyncResult.
Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ParticipantServices
    
    Partial Public Class ParticipantServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Overloads Sub SaveAnthropContactAsync(ByVal anthropContact As String, ByVal userState As Object)
            ' The completion delegate is created only on the first async call and stored, so every
            ' later call passes the same instance to InvokeAsync instead of allocating one per
            ' request.
            If (Me.SaveAnthropContactOperationCompleted Is Nothing) Then
                Me.SaveAnthropContactOperationCompleted = AddressOf Me.OnSaveAnthropContactOperationCompleted
            End If
            ' InvokeAsync returns at once; when the reply, a fault or a cancellation arrives, it
            ' calls the stored delegate with an InvokeCompletedEventArgs that carries the results,
            ' the error, the cancel flag and this userState.
            Me.InvokeAsync("SaveAnthropContact", New Object() {anthropContact}, Me.SaveAnthropContactOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when an asynchronous SaveAnthropContact request finishes and turns the generic
        ''' completion data into the typed Completed event.
        ''' </summary>
        Private Sub OnSaveAnthropContactOperationCompleted(ByVal arg As Object)
            ' SaveAnthropContactCompletedEvent is the hidden backing field Visual Basic creates
            ' for the event; it is Nothing while no handler is attached, and then the outcome,
            ' including any error, is dropped without notice.
            If (Not (Me.SaveAnthropContactCompletedEvent) Is Nothing) Then
                ' The argument is declared as Object only because of the callback signature; the
                ' base class passes InvokeCompletedEventArgs, so the cast is expected to succeed.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The results, error, cancel flag and userState are forwarded unchanged, so a
                ' handler can match the completion to its request through userState.
                RaiseEvent SaveAnthropContactCompleted(Me, New SaveAnthropContactCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveBloodwork", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveBloodwork(ByVal bloodwork As String) As String
            ' Invoke blocks the calling thread until the response arrives; a SOAP fault or
            ' transport failure surfaces here as an exception rather than as a return value.
            Dim results() As Object = Me.Invoke("SaveBloodwork", New Object() {bloodwork})
            ' The operation has no ByRef parameters, so the reply's return value is the only entry
            ' and sits at index 0. For example, a response whose result element holds a string
            ' yields a one-element array, and that string is returned. A missing result casts to
            ' Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveBloodwork(ByVal bloodwork As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the same request without blocking; the returned IAsyncResult must be passed to
            ' EndSaveBloodwork to obtain the reply.
            Return Me.BeginInvoke("SaveBloodwork", New Object() {bloodwork}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveBloodwork(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits if the request is still running and rethrows any error raised during
            ' it, so failures of BeginSaveBloodwork appear here, not in Begin.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveBloodworkAsync(ByVal bloodwork As String)
            ' Forwards with Nothing as userState, so Completed handlers cannot tell concurrent
            ' SaveBloodwork calls apart by their state.
            Me.SaveBloodworkAsync(bloodwork, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveBloodworkAsync(ByVal bloodwork As String, ByVal userState As Object)
            ' The delegate is built once and reused, so this check costs nothing after the first
            ' asynchronous SaveBloodwork call.
            If (Me.SaveBloodworkOperationCompleted Is Nothing) Then
                Me.SaveBloodworkOperationCompleted = AddressOf Me.OnSaveBloodworkOperationCompleted
            End If
            ' The name string must match the remote operation exactly. The array order must match
            ' the parameter order of SaveBloodwork, which here is just the payload.
            Me.InvokeAsync("SaveBloodwork", New Object() {bloodwork}, Me.SaveBloodworkOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for SaveBloodworkAsync; it translates the generic result into the
        ''' typed event.
        ''' </summary>
        Private Sub OnSaveBloodworkOperationCompleted(ByVal arg As Object)
            ' Without subscribers nothing is raised, so an error from the request goes unreported.
            If (Not (Me.SaveBloodworkCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A handler receives the error and the cancel flag along with the results, so it
                ' must check them before relying on the returned string.
                RaiseEvent SaveBloodworkCompleted(Me, New SaveBloodworkCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveImmunizationDose", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function SaveImmunizationDose(ByVal immunizationDoseItem As String) As String
            ' The payload travels as the single parameter of the remote operation; Invoke blocks
            ' until the reply or an exception.
            Dim results() As Object = Me.Invoke("SaveImmunizationDose", New Object() {immunizationDoseItem})
            ' Index 0 holds the return value; with no ByRef parameters the array contains nothing
            ' else.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveImmunizationDose(ByVal immunizationDoseItem As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin and End must be paired; skipping EndSaveImmunizationDose leaves any error of
            ' the request unobserved.
            Return Me.BeginInvoke("SaveImmunizationDose", New Object() {immunizationDoseItem}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveImmunizationDose(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows a failure of the asynchronous request here and blocks if the request has
            ' not finished yet.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveImmunizationDoseAsync(ByVal immunizationDoseItem As String)
            ' A convenience overload; it passes Nothing as userState to the full overload.
            Me.SaveImmunizationDoseAsync(immunizationDoseItem, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveImmunizationDoseAsync(ByVal immunizationDoseItem As String, ByVal userState As Object)
            ' Lazy creation keeps one delegate for all asynchronous SaveImmunizationDose calls on
            ' this instance.
            If (Me.SaveImmunizationDoseOperationCompleted Is Nothing) Then
                Me.SaveImmunizationDoseOperationCompleted = AddressOf Me.OnSaveImmunizationDoseOperationCompleted
            End If
            ' The completion callback receives the userState given here, which links the later
            ' event to this request.
            Me.InvokeAsync("SaveImmunizationDose", New Object() {immunizationDoseItem}, Me.SaveImmunizationDoseOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Invoked by the base class after an asynchronous SaveImmunizationDose request ends,
        ''' whether it succeeded, failed or was cancelled.
        ''' </summary>
        Private Sub OnSaveImmunizationDoseOperationCompleted(ByVal arg As Object)
            ' The check on the backing field avoids raising the event, and building its arguments,
            ' when no handler is listening.
            If (Not (Me.SaveImmunizationDoseCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args carry the raw results array; the string reply is element 0 of
                ' that array, as in the blocking form.
                RaiseEvent SaveImmunizationDoseCompleted(Me, New SaveImmunizationDoseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/DeleteImmunizationDose", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function DeleteImmunizationDose(ByVal immunizationDoseItem As String) As String
            ' DeleteImmunizationDose takes the same kind of string payload as SaveImmunizationDose
            ' and also returns a string; only the operation name sent to the server differs.
            Dim results() As Object = Me.Invoke("DeleteImmunizationDose", New Object() {immunizationDoseItem})
            ' Whatever string the server puts in the result element is returned as is; this layer
            ' does not interpret it.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDeleteImmunizationDose(ByVal immunizationDoseItem As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking start of the delete; the caller owns the IAsyncResult until it hands it
            ' to EndDeleteImmunizationDose.
            Return Me.BeginInvoke("DeleteImmunizationDose", New Object() {immunizationDoseItem}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDeleteImmunizationDose(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the delete completes, then returns the same element 0 the blocking form
            ' returns.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteImmunizationDoseAsync(ByVal immunizationDoseItem As String)
            ' Forwards to the full overload with Nothing as userState.
            Me.DeleteImmunizationDoseAsync(immunizationDoseItem, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteImmunizationDoseAsync(ByVal immunizationDoseItem As String, ByVal userState As Object)
            ' The delegate field is filled on the first asynchronous delete and reused afterwards.
            If (Me.DeleteImmunizationDoseOperationCompleted Is Nothing) Then
                Me.DeleteImmunizationDoseOperationCompleted = AddressOf Me.OnDeleteImmunizationDoseOperationCompleted
            End If
            ' Queues the delete; results are reported only through
            ' DeleteImmunizationDoseCompleted.
            Me.InvokeAsync("DeleteImmunizationDose", New Object() {immunizationDoseItem}, Me.DeleteImmunizationDoseOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteImmunizationDoseOperationCompleted(ByVal arg As Object)
            ' No handler means no notification, so a caller that needs the outcome must subscribe
            ' before starting the request.
            If (Not (Me.DeleteImmunizationDoseCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The four values from the base class pass straight into the typed args, in the
                ' order results, error, cancelled, userState.
                RaiseEvent DeleteImmunizationDoseCompleted(Me, New DeleteImmunizationDoseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveEducationContact", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveEducationContact(ByVal educationContact As String, ByVal typeCode As String) As String
            ' Two parameters are sent in this order, payload first and type code second; the order
            ' must match the remote operation's parameter order because the wrapped style sends
            ' them as child elements of one request element.
            Dim results() As Object = Me.Invoke("SaveEducationContact", New Object() {educationContact, typeCode})
            ' With two input parameters and no ByRef ones, the results still hold only the return
            ' value, at index 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveEducationContact(ByVal educationContact As String, ByVal typeCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The same two-element argument array as the blocking form; callback and asyncState go
            ' to the IAsyncResult machinery, not to the server.
            Return Me.BeginInvoke("SaveEducationContact", New Object() {educationContact, typeCode}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveEducationContact(ByVal asyncResult As System.IAsyncResult) As String
            ' Finishes a BeginSaveEducationContact call; it must receive the IAsyncResult that
            ' Begin returned.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveEducationContactAsync(ByVal educationContact As String, ByVal typeCode As String)
            ' Keeps both data parameters and adds Nothing as userState.
            Me.SaveEducationContactAsync(educationContact, typeCode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveEducationContactAsync(ByVal educationContact As String, ByVal typeCode As String, ByVal userState As Object)
            ' One delegate serves every asynchronous SaveEducationContact call on this instance.
            If (Me.SaveEducationContactOperationCompleted Is Nothing) Then
                Me.SaveEducationContactOperationCompleted = AddressOf Me.OnSaveEducationContactOperationCompleted
            End If
            ' Both values are queued in the same order as in the blocking call, so switching
            ' between the forms does not change what the server sees.
            Me.InvokeAsync("SaveEducationContact", New Object() {educationContact, typeCode}, Me.SaveEducationContactOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for SaveEducationContactAsync.
        ''' </summary>
        Private Sub OnSaveEducationContactOperationCompleted(ByVal arg As Object)
            ' Skips all work when no handler is attached to SaveEducationContactCompleted.
            If (Not (Me.SaveEducationContactCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Repackages the generic completion data into the typed event args expected by
                ' handlers of this operation.
                RaiseEvent SaveEducationContactCompleted(Me, New SaveEducationContactCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/DeleteEducationContact", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function DeleteEducationContact(ByVal educationContact As String) As String
            ' Only the payload is sent here, unlike SaveEducationContact, which also sends a type
            ' code.
            Dim results() As Object = Me.Invoke("DeleteEducationContact", New Object() {educationContact})
            ' Returns the server's string reply unchanged from element 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDeleteEducationContact(ByVal educationContact As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the delete without blocking; the result is obtained only through
            ' EndDeleteEducationContact.
            Return Me.BeginInvoke("DeleteEducationContact", New Object() {educationContact}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDeleteEducationContact(ByVal asyncResult As System.IAsyncResult) As String
            ' Any exception from the request is rethrown here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteEducationContactAsync(ByVal educationContact As String)
            ' Forwards with Nothing as userState, so this overload suits callers that start one
            ' delete at a time.
            Me.DeleteEducationContactAsync(educationContact, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteEducationContactAsync(ByVal educationContact As String, ByVal userState As Object)
            ' The delegate is assigned once and never cleared, so the field stays set for the life
            ' of the proxy.
            If (Me.DeleteEducationContactOperationCompleted Is Nothing) Then
                Me.DeleteEducationContactOperationCompleted = AddressOf Me.OnDeleteEducationContactOperationCompleted
            End If
            ' The base class manages the queued request; this method returns before the server
            ' answers.
            Me.InvokeAsync("DeleteEducationContact", New Object() {educationContact}, Me.DeleteEducationContactOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteEducationContactOperationCompleted(ByVal arg As Object)
            ' The event fires only when a handler is subscribed.
            If (Not (Me.DeleteEducationContactCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers receive the caller's userState back, which is how overlapping deletes
                ' can be told apart.
                RaiseEvent DeleteEducationContactCompleted(Me, New DeleteEducationContactCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SavePeerCounselorReferral", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function SavePeerCounselorReferral(ByVal PeerCounselorReferral As String) As String
            ' The parameter name PeerCounselorReferral is the name of the single value sent to the
            ' SavePeerCounselorReferral operation.
            Dim results() As Object = Me.Invoke("SavePeerCounselorReferral", New Object() {PeerCounselorReferral})
            ' Cast of the single return value to String; Nothing comes back if the reply has no
            ' value.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSavePeerCounselorReferral(ByVal PeerCounselorReferral As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' IAsyncResult-style start; callback runs when the reply arrives, and asyncState is
            ' available on the returned object.
            Return Me.BeginInvoke("SavePeerCounselorReferral", New Object() {PeerCounselorReferral}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSavePeerCounselorReferral(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until done and rethrows any failure of the request.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SavePeerCounselorReferralAsync(ByVal PeerCounselorReferral As String)
            ' Forwards with Nothing as userState.
            Me.SavePeerCounselorReferralAsync(PeerCounselorReferral, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SavePeerCounselorReferralAsync(ByVal PeerCounselorReferral As String, ByVal userState As Object)
            ' Creates the completion delegate only once for SavePeerCounselorReferral.
            If (Me.SavePeerCounselorReferralOperationCompleted Is Nothing) Then
                Me.SavePeerCounselorReferralOperationCompleted = AddressOf Me.OnSavePeerCounselorReferralOperationCompleted
            End If
            ' Queues the save; the outcome arrives through SavePeerCounselorReferralCompleted.
            Me.InvokeAsync("SavePeerCounselorReferral", New Object() {PeerCounselorReferral}, Me.SavePeerCounselorReferralOperationCompleted, userState)
        End Sub
        
        Private Sub OnSavePeerCounselorReferralOperationCompleted(ByVal arg As Object)
            ' The completion is raised only when something listens.
            If (Not (Me.SavePeerCounselorReferralCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The cancel flag and error are passed on so a handler can separate a failed save
                ' from one that returned a string.
                RaiseEvent SavePeerCounselorReferralCompleted(Me, New SavePeerCounselorReferralCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetPeerCounselorReferrals", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetPeerCounselorReferrals(ByVal stateWicId As String) As String
            ' A read operation: the identifier string goes out as the only parameter, and the
            ' matching data comes back as one string.
            Dim results() As Object = Me.Invoke("GetPeerCounselorReferrals", New Object() {stateWicId})
            ' The whole reply arrives as one string in element 0; any structure inside it is not
            ' parsed here.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetPeerCounselorReferrals(ByVal stateWicId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form of the lookup; pair it with EndGetPeerCounselorReferrals.
            Return Me.BeginInvoke("GetPeerCounselorReferrals", New Object() {stateWicId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetPeerCounselorReferrals(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the same string the blocking form would, or rethrows the request's error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetPeerCounselorReferralsAsync(ByVal stateWicId As String)
            ' Forwards with Nothing as userState.
            Me.GetPeerCounselorReferralsAsync(stateWicId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetPeerCounselorReferralsAsync(ByVal stateWicId As String, ByVal userState As Object)
            ' The delegate is created on the first asynchronous lookup and reused for later ones.
            If (Me.GetPeerCounselorReferralsOperationCompleted Is Nothing) Then
                Me.GetPeerCounselorReferralsOperationCompleted = AddressOf Me.OnGetPeerCounselorReferralsOperationCompleted
            End If
            ' The identifier is queued as the sole argument; the reply is delivered through
            ' GetPeerCounselorReferralsCompleted.
            Me.InvokeAsync("GetPeerCounselorReferrals", New Object() {stateWicId}, Me.GetPeerCounselorReferralsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetPeerCounselorReferralsOperationCompleted(ByVal arg As Object)
            ' Without a subscriber the fetched data is discarded.
            If (Not (Me.GetPeerCounselorReferralsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The results array is forwarded so the handler's args can expose the returned
                ' string.
                RaiseEvent GetPeerCounselorReferralsCompleted(Me, New GetPeerCounselorReferralsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/DeletePeerCounselorReferral", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeletePeerCounselorReferral(ByVal PeerCounselorReferral As String) As String
            ' Sends the referral payload to the delete operation; the call blocks until the server
            ' answers.
            Dim results() As Object = Me.Invoke("DeletePeerCounselorReferral", New Object() {PeerCounselorReferral})
            ' Element 0 is the operation's return value.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDeletePeerCounselorReferral(ByVal PeerCounselorReferral As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form of the delete; the caller keeps the IAsyncResult for
            ' EndDeletePeerCounselorReferral.
            Return Me.BeginInvoke("DeletePeerCounselorReferral", New Object() {PeerCounselorReferral}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDeletePeerCounselorReferral(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits if needed and rethrows any error from the asynchronous delete.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeletePeerCounselorReferralAsync(ByVal PeerCounselorReferral As String)
            ' Forwards with Nothing as userState.
            Me.DeletePeerCounselorReferralAsync(PeerCounselorReferral, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeletePeerCounselorReferralAsync(ByVal PeerCounselorReferral As String, ByVal userState As Object)
            ' First-use creation of the completion delegate for this operation.
            If (Me.DeletePeerCounselorReferralOperationCompleted Is Nothing) Then
                Me.DeletePeerCounselorReferralOperationCompleted = AddressOf Me.OnDeletePeerCounselorReferralOperationCompleted
            End If
            ' Queues the delete and returns before the server responds.
            Me.InvokeAsync("DeletePeerCounselorReferral", New Object() {PeerCounselorReferral}, Me.DeletePeerCounselorReferralOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeletePeerCounselorReferralOperationCompleted(ByVal arg As Object)
            ' The event fires only when a handler is attached.
            If (Not (Me.DeletePeerCounselorReferralCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args give the handler the outcome, any error and the userState
                ' supplied at the start.
                RaiseEvent DeletePeerCounselorReferralCompleted(Me, New DeletePeerCounselorReferralCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/DeleteGoal", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function DeleteGoal(ByVal goal As String) As String
            ' The goal payload is the only argument of DeleteGoal; Invoke throws on a fault
            ' instead of returning.
            Dim results() As Object = Me.Invoke("DeleteGoal", New Object() {goal})
            ' Returns the reply string from index 0 of the results.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDeleteGoal(ByVal goal As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts DeleteGoal without blocking.
            Return Me.BeginInvoke("DeleteGoal", New Object() {goal}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDeleteGoal(ByVal asyncResult As System.IAsyncResult) As String
            ' Completes DeleteGoal, rethrowing any failure raised while it ran.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteGoalAsync(ByVal goal As String)
            ' Forwards with Nothing as userState.
            Me.DeleteGoalAsync(goal, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteGoalAsync(ByVal goal As String, ByVal userState As Object)
            ' Builds the DeleteGoal completion delegate once.
            If (Me.DeleteGoalOperationCompleted Is Nothing) Then
                Me.DeleteGoalOperationCompleted = AddressOf Me.OnDeleteGoalOperationCompleted
            End If
            ' The result is reported only through DeleteGoalCompleted.
            Me.InvokeAsync("DeleteGoal", New Object() {goal}, Me.DeleteGoalOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteGoalOperationCompleted(ByVal arg As Object)
            ' Nothing is raised without subscribers.
            If (Not (Me.DeleteGoalCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the outcome of the delete to handlers in typed form.
                RaiseEvent DeleteGoalCompleted(Me, New DeleteGoalCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveGoal", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function SaveGoal(ByVal goal As String) As String
            ' SaveGoal sends the same kind of payload as DeleteGoal; only the operation name
            ' differs.
            Dim results() As Object = Me.Invoke("SaveGoal", New Object() {goal})
            ' The string reply sits at index 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveGoal(ByVal goal As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking start; must be finished by EndSaveGoal.
            Return Me.BeginInvoke("SaveGoal", New Object() {goal}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveGoal(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the save ends and rethrows any error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveGoalAsync(ByVal goal As String)
            ' Forwards with Nothing as userState.
            Me.SaveGoalAsync(goal, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveGoalAsync(ByVal goal As String, ByVal userState As Object)
            ' The delegate is stored on the first asynchronous SaveGoal and reused.
            If (Me.SaveGoalOperationCompleted Is Nothing) Then
                Me.SaveGoalOperationCompleted = AddressOf Me.OnSaveGoalOperationCompleted
            End If
            ' Queues the save; completion comes through SaveGoalCompleted.
            Me.InvokeAsync("SaveGoal", New Object() {goal}, Me.SaveGoalOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveGoalOperationCompleted(ByVal arg As Object)
            ' The event is raised only when a handler is attached.
            If (Not (Me.SaveGoalCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers get the results, error, cancel flag and userState of this save.
                RaiseEvent SaveGoalCompleted(Me, New SaveGoalCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetEducationTopics", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function GetEducationTopics() As String
            ' New Object(-1) {} is a zero-length array because -1 is its upper bound, so the
            ' request carries no parameters and only the operation name selects what is returned.
            Dim results() As Object = Me.Invoke("GetEducationTopics", New Object(-1) {})
            ' The parameterless call still returns one string at index 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetEducationTopics(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The same empty argument array is used in the Begin form, so only callback and
            ' asyncState vary.
            Return Me.BeginInvoke("GetEducationTopics", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetEducationTopics(ByVal asyncResult As System.IAsyncResult) As String
            ' Finishes the lookup started by BeginGetEducationTopics and returns its string.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetEducationTopicsAsync()
            ' The only argument left to forward is userState, which is passed as Nothing.
            Me.GetEducationTopicsAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetEducationTopicsAsync(ByVal userState As Object)
            ' Creates the completion delegate on the first asynchronous topics request.
            If (Me.GetEducationTopicsOperationCompleted Is Nothing) Then
                Me.GetEducationTopicsOperationCompleted = AddressOf Me.OnGetEducationTopicsOperationCompleted
            End If
            ' Queues the parameterless request; the delegate stored above handles the completion.
            Me.InvokeAsync("GetEducationTopics", New Object(-1) {}, Me.GetEducationTopicsOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
