' Client-side proxy methods that call a remote SOAP web service's duplicate-participant and report
' operations, each of which returns a string. Operations are reached over the inherited
' SoapHttpClientProtocol in up to three ways: a blocking call through Invoke, a Begin/End pair
' over an IAsyncResult, and, for all but the last operation, an event-based Async call whose
' completion handler raises a Completed event. Every route packs the arguments by position into an
' object array, names the remote operation by string, and reads the single return value from index
' 0 of the results. The event route keeps one completion delegate per operation in an instance
' field, creates it on first use and reuses it on later calls.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ParticipantServices
    
    Partial Public Class ParticipantServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' The attribute's first argument is the SOAPAction sent with the request. With Literal use
        ''' and Wrapped style, the arguments travel as child elements of a wrapper element named
        ''' after the operation in RequestNamespace. The parameter name sXML is therefore part of
        ''' the wire format, and renaming it changes the request the service receives.
        ''' </summary>
        <CompressionSoapExtensionAttribute(), _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveDuplicatePartCriteria", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveDuplicatePartCriteria(ByVal sXML As String) As String
            ' Invoke matches the array to this method's parameters by position, serializes them,
            ' sends the request synchronously and blocks until the response or a fault arrives; a
            ' SOAP fault surfaces here as an exception rather than as a return value.
            Dim results() As Object = Me.Invoke("SaveDuplicatePartCriteria", New Object() {sXML})
            ' The wrapped response carries one return value at index 0; a null return from the
            ' service comes back as Nothing, while a non-string value would make CType throw.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the same request without blocking; callback and asyncState are passed through
        ''' unchanged, and the returned IAsyncResult must later be handed to
        ''' EndSaveDuplicatePartCriteria to obtain the result.
        ''' </summary>
        Public Function BeginSaveDuplicatePartCriteria(ByVal sXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveDuplicatePartCriteria", New Object() {sXML}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks until the call begun by BeginSaveDuplicatePartCriteria finishes; any transport
        ''' error or fault from that call is thrown here, not from the Begin method.
        ''' </summary>
        Public Function EndSaveDuplicatePartCriteria(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Convenience overload that starts the event-based call with no user state, so handlers of
        ''' SaveDuplicatePartCriteriaCompleted see Nothing as UserState.
        ''' </summary>
        Public Overloads Sub SaveDuplicatePartCriteriaAsync(ByVal sXML As String)
            Me.SaveDuplicatePartCriteriaAsync(sXML, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState travels with the call and is returned on the completion arguments, letting a
        ''' caller tell apart several outstanding calls on the same proxy.
        ''' </summary>
        Public Overloads Sub SaveDuplicatePartCriteriaAsync(ByVal sXML As String, ByVal userState As Object)
            ' The completion delegate is built on first use and cached in the field, so every
            ' later call on this instance reuses the same delegate.
            If (Me.SaveDuplicatePartCriteriaOperationCompleted Is Nothing) Then
                Me.SaveDuplicatePartCriteriaOperationCompleted = AddressOf Me.OnSaveDuplicatePartCriteriaOperationCompleted
            End If
            ' InvokeAsync returns at once; when the response arrives the cached delegate is called
            ' with an InvokeCompletedEventArgs carrying results, error, cancellation flag and user
            ' state.
            Me.InvokeAsync("SaveDuplicatePartCriteria", New Object() {sXML}, Me.SaveDuplicatePartCriteriaOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when an event-based SaveDuplicatePartCriteria call ends and turns the generic
        ''' completion data into the operation's own event arguments.
        ''' </summary>
        Private Sub OnSaveDuplicatePartCriteriaOperationCompleted(ByVal arg As Object)
            ' SaveDuplicatePartCriteriaCompletedEvent is the backing delegate Visual Basic creates
            ' for the event; when no handler is attached it is Nothing and the result of the call
            ' is dropped.
            If (Not (Me.SaveDuplicatePartCriteriaCompletedEvent) Is Nothing) Then
                ' The parameter is typed Object to fit the callback delegate's signature, so the
                ' cast relies on InvokeAsync passing an InvokeCompletedEventArgs.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are forwarded as they are, so a failed
                ' call still raises the event, with the failure in Error instead of being thrown
                ' on this path.
                RaiseEvent SaveDuplicatePartCriteriaCompleted(Me, New SaveDuplicatePartCriteriaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Uses the same wrapped literal binding as the other operations, but
        ''' FindDuplicateParticipants takes no parameters, so the request wrapper element has no
        ''' children.
        ''' </summary>
        <CompressionSoapExtensionAttribute(), _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/FindDuplicateParticipants", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FindDuplicateParticipants() As String
            ' New Object(-1) {} declares an upper bound of -1, which in Visual Basic yields an
            ' array of length 0, matching an operation with no arguments.
            Dim results() As Object = Me.Invoke("FindDuplicateParticipants", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Asynchronous start with the same empty argument array; pair it with
        ''' EndFindDuplicateParticipants on the returned IAsyncResult.
        ''' </summary>
        Public Function BeginFindDuplicateParticipants(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("FindDuplicateParticipants", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Throws any error raised by the call and otherwise returns the string at index 0 of the
        ''' results, or Nothing if the service returned null.
        ''' </summary>
        Public Function EndFindDuplicateParticipants(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards to the userState overload with Nothing.
        ''' </summary>
        Public Overloads Sub FindDuplicateParticipantsAsync()
            Me.FindDuplicateParticipantsAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Caches the completion delegate in FindDuplicateParticipantsOperationCompleted before the
        ''' first call, then starts the call with no arguments.
        ''' </summary>
        Public Overloads Sub FindDuplicateParticipantsAsync(ByVal userState As Object)
            If (Me.FindDuplicateParticipantsOperationCompleted Is Nothing) Then
                Me.FindDuplicateParticipantsOperationCompleted = AddressOf Me.OnFindDuplicateParticipantsOperationCompleted
            End If
            Me.InvokeAsync("FindDuplicateParticipants", New Object(-1) {}, Me.FindDuplicateParticipantsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises FindDuplicateParticipantsCompleted only if a handler is attached, repackaging the
        ''' results, error, cancellation flag and user state.
        ''' </summary>
        Private Sub OnFindDuplicateParticipantsOperationCompleted(ByVal arg As Object)
            If (Not (Me.FindDuplicateParticipantsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent FindDuplicateParticipantsCompleted(Me, New FindDuplicateParticipantsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' AgencyID and Count become the request's element names, and their order in the argument
        ''' arrays below must follow the parameter order here.
        ''' </summary>
        <CompressionSoapExtensionAttribute(), _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetPotentialDuplicateParticipants", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetPotentialDuplicateParticipants(ByVal AgencyID As String, ByVal Count As Integer) As String
            ' Count is boxed into the argument array as an Integer and serialized as an integer
            ' element. For example, AgencyID "A1" with Count 50 gives a two-element array, {"A1",
            ' 50}, in that order.
            Dim results() As Object = Me.Invoke("GetPotentialDuplicateParticipants", New Object() {AgencyID, Count})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the same two-argument request asynchronously; callback and asyncState are carried
        ''' through to the IAsyncResult.
        ''' </summary>
        Public Function BeginGetPotentialDuplicateParticipants(ByVal AgencyID As String, ByVal Count As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetPotentialDuplicateParticipants", New Object() {AgencyID, Count}, callback, asyncState)
        End Function
        
        Public Function EndGetPotentialDuplicateParticipants(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Overload without user state; the call still goes through the shared completion delegate.
        ''' </summary>
        Public Overloads Sub GetPotentialDuplicateParticipantsAsync(ByVal AgencyID As String, ByVal Count As Integer)
            Me.GetPotentialDuplicateParticipantsAsync(AgencyID, Count, Nothing)
        End Sub
        
        ''' <summary>
        ''' The argument array is built in the same AgencyID, Count order as the blocking call,
        ''' since values are bound to the operation's parameters by position.
        ''' </summary>
        Public Overloads Sub GetPotentialDuplicateParticipantsAsync(ByVal AgencyID As String, ByVal Count As Integer, ByVal userState As Object)
            If (Me.GetPotentialDuplicateParticipantsOperationCompleted Is Nothing) Then
                Me.GetPotentialDuplicateParticipantsOperationCompleted = AddressOf Me.OnGetPotentialDuplicateParticipantsOperationCompleted
            End If
            Me.InvokeAsync("GetPotentialDuplicateParticipants", New Object() {AgencyID, Count}, Me.GetPotentialDuplicateParticipantsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the completion data into GetPotentialDuplicateParticipantsCompletedEventArgs
        ''' and raises the event if anyone is listening.
        ''' </summary>
        Private Sub OnGetPotentialDuplicateParticipantsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetPotentialDuplicateParticipantsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetPotentialDuplicateParticipantsCompleted(Me, New GetPotentialDuplicateParticipantsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The SOAPAction is split across two string literals joined with &amp;, which the compiler
        ''' folds into one constant ending in ByKey. Attribute order in the list does not change
        ''' behaviour, so CompressionSoapExtensionAttribute applies here just as it does where it is
        ''' listed first.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetPotentialDuplicateParticipantsByKe"& _ 
            "y", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetPotentialDuplicateParticipantsByKey(ByVal Key As String) As String
            ' Single-element argument array carrying Key; the result is the first value of the
            ' wrapped response.
            Dim results() As Object = Me.Invoke("GetPotentialDuplicateParticipantsByKey", New Object() {Key})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin half of the asynchronous pattern for the lookup by key; the result comes from
        ''' EndGetPotentialDuplicateParticipantsByKey.
        ''' </summary>
        Public Function BeginGetPotentialDuplicateParticipantsByKey(ByVal Key As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetPotentialDuplicateParticipantsByKey", New Object() {Key}, callback, asyncState)
        End Function
        
        Public Function EndGetPotentialDuplicateParticipantsByKey(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the event-based lookup by key without user state.
        ''' </summary>
        Public Overloads Sub GetPotentialDuplicateParticipantsByKeyAsync(ByVal Key As String)
            Me.GetPotentialDuplicateParticipantsByKeyAsync(Key, Nothing)
        End Sub
        
        ''' <summary>
        ''' Creates the completion delegate once per proxy instance, then issues the call; handlers
        ''' on GetPotentialDuplicateParticipantsByKeyCompleted receive the outcome.
        ''' </summary>
        Public Overloads Sub GetPotentialDuplicateParticipantsByKeyAsync(ByVal Key As String, ByVal userState As Object)
            If (Me.GetPotentialDuplicateParticipantsByKeyOperationCompleted Is Nothing) Then
                Me.GetPotentialDuplicateParticipantsByKeyOperationCompleted = AddressOf Me.OnGetPotentialDuplicateParticipantsByKeyOperationCompleted
            End If
            Me.InvokeAsync("GetPotentialDuplicateParticipantsByKey", New Object() {Key}, Me.GetPotentialDuplicateParticipantsByKeyOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Skips all work when no handler is attached, so the response of an event-based call with
        ''' no listener is discarded.
        ''' </summary>
        Private Sub OnGetPotentialDuplicateParticipantsByKeyOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetPotentialDuplicateParticipantsByKeyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetPotentialDuplicateParticipantsByKeyCompleted(Me, New GetPotentialDuplicateParticipantsByKeyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' As with the ByKey operation, this SOAPAction constant is assembled from two literals at
        ''' compile time. StatewicIDs, with its lower-case w, is the exact element name the service
        ''' sees.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetPotentialDuplicateParticipantsByStat"& _ 
            "eWicIDs", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetPotentialDuplicateParticipantsByStateWicIDs(ByVal StatewicIDs As String) As String
            ' The IDs go across as one string in a single-element array, and the method does not
            ' inspect or split them.
            Dim results() As Object = Me.Invoke("GetPotentialDuplicateParticipantsByStateWicIDs", New Object() {StatewicIDs})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Asynchronous start; EndGetPotentialDuplicateParticipantsByStateWicIDs must receive the
        ''' returned IAsyncResult.
        ''' </summary>
        Public Function BeginGetPotentialDuplicateParticipantsByStateWicIDs(ByVal StatewicIDs As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetPotentialDuplicateParticipantsByStateWicIDs", New Object() {StatewicIDs}, callback, asyncState)
        End Function
        
        Public Function EndGetPotentialDuplicateParticipantsByStateWicIDs(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as the user state.
        ''' </summary>
        Public Overloads Sub GetPotentialDuplicateParticipantsByStateWicIDsAsync(ByVal StatewicIDs As String)
            Me.GetPotentialDuplicateParticipantsByStateWicIDsAsync(StatewicIDs, Nothing)
        End Sub
        
        ''' <summary>
        ''' Reuses the cached completion delegate after the first call and starts the request
        ''' without blocking.
        ''' </summary>
        Public Overloads Sub GetPotentialDuplicateParticipantsByStateWicIDsAsync(ByVal StatewicIDs As String, ByVal userState As Object)
            If (Me.GetPotentialDuplicateParticipantsByStateWicIDsOperationCompleted Is Nothing) Then
                Me.GetPotentialDuplicateParticipantsByStateWicIDsOperationCompleted = AddressOf Me.OnGetPotentialDuplicateParticipantsByStateWicIDsOperationCompleted
            End If
            Me.InvokeAsync("GetPotentialDuplicateParticipantsByStateWicIDs", New Object() {StatewicIDs}, Me.GetPotentialDuplicateParticipantsByStateWicIDsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises the completion event with the result, error and cancellation flag when a handler
        ''' exists.
        ''' </summary>
        Private Sub OnGetPotentialDuplicateParticipantsByStateWicIDsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetPotentialDuplicateParticipantsByStateWicIDsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetPotentialDuplicateParticipantsByStateWicIDsCompleted(Me, New GetPotentialDuplicateParticipantsByStateWicIDsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The parameter key is lower-case here, unlike Key in
        ''' GetPotentialDuplicateParticipantsByKey. Because parameter names become XML element
        ''' names, which are case-sensitive, the two operations send differently named elements.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetDuplicateParticipant", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetDuplicateParticipant(ByVal key As String) As String
            ' Sends the key as the only argument and returns the first result cast to String.
            Dim results() As Object = Me.Invoke("GetDuplicateParticipant", New Object() {key})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin half of the asynchronous pattern; the result and any error come from
        ''' EndGetDuplicateParticipant.
        ''' </summary>
        Public Function BeginGetDuplicateParticipant(ByVal key As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetDuplicateParticipant", New Object() {key}, callback, asyncState)
        End Function
        
        Public Function EndGetDuplicateParticipant(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' No-user-state overload of the event-based call.
        ''' </summary>
        Public Overloads Sub GetDuplicateParticipantAsync(ByVal key As String)
            Me.GetDuplicateParticipantAsync(key, Nothing)
        End Sub
        
        ''' <summary>
        ''' Assigns GetDuplicateParticipantOperationCompleted on first use, then starts the call;
        ''' the delegate routes completion to OnGetDuplicateParticipantOperationCompleted.
        ''' </summary>
        Public Overloads Sub GetDuplicateParticipantAsync(ByVal key As String, ByVal userState As Object)
            If (Me.GetDuplicateParticipantOperationCompleted Is Nothing) Then
                Me.GetDuplicateParticipantOperationCompleted = AddressOf Me.OnGetDuplicateParticipantOperationCompleted
            End If
            Me.InvokeAsync("GetDuplicateParticipant", New Object() {key}, Me.GetDuplicateParticipantOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Packs the generic completion data into GetDuplicateParticipantCompletedEventArgs for
        ''' subscribers.
        ''' </summary>
        Private Sub OnGetDuplicateParticipantOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetDuplicateParticipantCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetDuplicateParticipantCompleted(Me, New GetDuplicateParticipantCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' sDP is sent as one string element, and the string returned by the service is passed back
        ''' to the caller unchanged.
        ''' </summary>
        <CompressionSoapExtensionAttribute(), _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveDuplicateParticipant", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveDuplicateParticipant(ByVal sDP As String) As String
            ' Blocking save: the call does not return until the service responds or the call fails
            ' with an exception.
            Dim results() As Object = Me.Invoke("SaveDuplicateParticipant", New Object() {sDP})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Non-blocking save; errors surface only when EndSaveDuplicateParticipant is called.
        ''' </summary>
        Public Function BeginSaveDuplicateParticipant(ByVal sDP As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveDuplicateParticipant", New Object() {sDP}, callback, asyncState)
        End Function
        
        Public Function EndSaveDuplicateParticipant(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing, so the completion event's UserState is Nothing.
        ''' </summary>
        Public Overloads Sub SaveDuplicateParticipantAsync(ByVal sDP As String)
            Me.SaveDuplicateParticipantAsync(sDP, Nothing)
        End Sub
        
        ''' <summary>
        ''' Caches the completion delegate on first use and starts the save in the background.
        ''' </summary>
        Public Overloads Sub SaveDuplicateParticipantAsync(ByVal sDP As String, ByVal userState As Object)
            If (Me.SaveDuplicateParticipantOperationCompleted Is Nothing) Then
                Me.SaveDuplicateParticipantOperationCompleted = AddressOf Me.OnSaveDuplicateParticipantOperationCompleted
            End If
            Me.InvokeAsync("SaveDuplicateParticipant", New Object() {sDP}, Me.SaveDuplicateParticipantOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises SaveDuplicateParticipantCompleted only when a handler is attached; with none, a
        ''' failed save produces no visible error on this path.
        ''' </summary>
        Private Sub OnSaveDuplicateParticipantOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveDuplicateParticipantCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveDuplicateParticipantCompleted(Me, New SaveDuplicateParticipantCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The singular, camel-cased stateWicId is the element name here, distinct from StatewicIDs
        ''' used by GetPotentialDuplicateParticipantsByStateWicIDs.
        ''' </summary>
        <CompressionSoapExtensionAttribute(), _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetDuplicateParticipantsByStateWicID"& _ 
            "", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDuplicateParticipantsByStateWicID(ByVal stateWicId As String) As String
            ' One-element argument array holding stateWicId; the result string is read from index
            ' 0.
            Dim results() As Object = Me.Invoke("GetDuplicateParticipantsByStateWicID", New Object() {stateWicId})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the lookup by state ID without blocking; finish it with
        ''' EndGetDuplicateParticipantsByStateWicID.
        ''' </summary>
        Public Function BeginGetDuplicateParticipantsByStateWicID(ByVal stateWicId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetDuplicateParticipantsByStateWicID", New Object() {stateWicId}, callback, asyncState)
        End Function
        
        Public Function EndGetDuplicateParticipantsByStateWicID(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with no user state.
        ''' </summary>
        Public Overloads Sub GetDuplicateParticipantsByStateWicIDAsync(ByVal stateWicId As String)
            Me.GetDuplicateParticipantsByStateWicIDAsync(stateWicId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Caches GetDuplicateParticipantsByStateWicIDOperationCompleted on first use before
        ''' starting the call.
        ''' </summary>
        Public Overloads Sub GetDuplicateParticipantsByStateWicIDAsync(ByVal stateWicId As String, ByVal userState As Object)
            If (Me.GetDuplicateParticipantsByStateWicIDOperationCompleted Is Nothing) Then
                Me.GetDuplicateParticipantsByStateWicIDOperationCompleted = AddressOf Me.OnGetDuplicateParticipantsByStateWicIDOperationCompleted
            End If
            Me.InvokeAsync("GetDuplicateParticipantsByStateWicID", New Object() {stateWicId}, Me.GetDuplicateParticipantsByStateWicIDOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Repackages the results into the operation's event arguments and raises the event if it
        ''' has subscribers.
        ''' </summary>
        Private Sub OnGetDuplicateParticipantsByStateWicIDOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetDuplicateParticipantsByStateWicIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetDuplicateParticipantsByStateWicIDCompleted(Me, New GetDuplicateParticipantsByStateWicIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' All eight parameters are serialized by name as elements of the request wrapper, and
        ''' pExcelOutput, a Boolean, goes across as an XML boolean.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetInitialContactsReportData", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetInitialContactsReportData(ByVal pFromCYM As String, ByVal pToCYM As String, ByVal pGranteeIDs As String, ByVal pAgencyIDs As String, ByVal pServiceSiteIDs As String, ByVal pWICCategoryIDs As String, ByVal pReportBy As String, ByVal pExcelOutput As Boolean) As String
            ' The array order from pFromCYM through pExcelOutput must match the parameter list,
            ' since values are bound by position. Swapping pFromCYM and pToCYM in the array, for
            ' example, would send each value under the other's element name.
            Dim results() As Object = Me.Invoke("GetInitialContactsReportData", New Object() {pFromCYM, pToCYM, pGranteeIDs, pAgencyIDs, pServiceSiteIDs, pWICCategoryIDs, pReportBy, pExcelOutput})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The Begin form takes the same eight report arguments followed by callback and
        ''' asyncState.
        ''' </summary>
        Public Function BeginGetInitialContactsReportData(ByVal pFromCYM As String, ByVal pToCYM As String, ByVal pGranteeIDs As String, ByVal pAgencyIDs As String, ByVal pServiceSiteIDs As String, ByVal pWICCategoryIDs As String, ByVal pReportBy As String, ByVal pExcelOutput As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetInitialContactsReportData", New Object() {pFromCYM, pToCYM, pGranteeIDs, pAgencyIDs, pServiceSiteIDs, pWICCategoryIDs, pReportBy, pExcelOutput}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the report string from the call started with BeginGetInitialContactsReportData,
        ''' or throws that call's error.
        ''' </summary>
        Public Function EndGetInitialContactsReportData(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Eight-argument event-based start with no user state.
        ''' </summary>
        Public Overloads Sub GetInitialContactsReportDataAsync(ByVal pFromCYM As String, ByVal pToCYM As String, ByVal pGranteeIDs As String, ByVal pAgencyIDs As String, ByVal pServiceSiteIDs As String, ByVal pWICCategoryIDs As String, ByVal pReportBy As String, ByVal pExcelOutput As Boolean)
            Me.GetInitialContactsReportDataAsync(pFromCYM, pToCYM, pGranteeIDs, pAgencyIDs, pServiceSiteIDs, pWICCategoryIDs, pReportBy, pExcelOutput, Nothing)
        End Sub
        
        ''' <summary>
        ''' Nine-argument form; the completion delegate is created once and reused, and results
        ''' arrive through GetInitialContactsReportDataCompleted.
        ''' </summary>
        Public Overloads Sub GetInitialContactsReportDataAsync(ByVal pFromCYM As String, ByVal pToCYM As String, ByVal pGranteeIDs As String, ByVal pAgencyIDs As String, ByVal pServiceSiteIDs As String, ByVal pWICCategoryIDs As String, ByVal pReportBy As String, ByVal pExcelOutput As Boolean, ByVal userState As Object)
            If (Me.GetInitialContactsReportDataOperationCompleted Is Nothing) Then
                Me.GetInitialContactsReportDataOperationCompleted = AddressOf Me.OnGetInitialContactsReportDataOperationCompleted
            End If
            Me.InvokeAsync("GetInitialContactsReportData", New Object() {pFromCYM, pToCYM, pGranteeIDs, pAgencyIDs, pServiceSiteIDs, pWICCategoryIDs, pReportBy, pExcelOutput}, Me.GetInitialContactsReportDataOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetInitialContactsReportDataCompleted with the report result only when a handler
        ''' is attached.
        ''' </summary>
        Private Sub OnGetInitialContactsReportDataOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetInitialContactsReportDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetInitialContactsReportDataCompleted(Me, New GetInitialContactsReportDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' pStartDate and pEndDate are Date values and are serialized as XML date-time elements.
        ''' pSelectionCriteria is sent as an integer element, and the two Boolean flags as XML
        ''' booleans.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetBreastfeedingInitiationReportData"& _ 
            "", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetBreastfeedingInitiationReportData(ByVal pStartDate As Date, ByVal pEndDate As Date, ByVal pGranteeIDs As String, ByVal pAgencyIDs As String, ByVal pServiceSiteIDs As String, ByVal pSelectionCriteria As Integer, ByVal pReportBy As String, ByVal pIsSummary As Boolean, ByVal pExcelOutput As Boolean) As String
            ' Nine values in parameter order: the two dates first, then the three ID strings, the
            ' selection integer, pReportBy, and finally pIsSummary and pExcelOutput.
            Dim results() As Object = Me.Invoke("GetBreastfeedingInitiationReportData", New Object() {pStartDate, pEndDate, pGranteeIDs, pAgencyIDs, pServiceSiteIDs, pSelectionCriteria, pReportBy, pIsSummary, pExcelOutput})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin form with the nine report arguments plus callback and asyncState; finish it with
        ''' EndGetBreastfeedingInitiationReportData.
        ''' </summary>
        Public Function BeginGetBreastfeedingInitiationReportData(ByVal pStartDate As Date, ByVal pEndDate As Date, ByVal pGranteeIDs As String, ByVal pAgencyIDs As String, ByVal pServiceSiteIDs As String, ByVal pSelectionCriteria As Integer, ByVal pReportBy As String, ByVal pIsSummary As Boolean, ByVal pExcelOutput As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetBreastfeedingInitiationReportData", New Object() {pStartDate, pEndDate, pGranteeIDs, pAgencyIDs, pServiceSiteIDs, pSelectionCriteria, pReportBy, pIsSummary, pExcelOutput}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes the breastfeeding report call, rethrowing its error or returning the string at
        ''' index 0.
        ''' </summary>
        Public Function EndGetBreastfeedingInitiationReportData(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
    End Class
    
End Namespace
