Option Strict Off
Option Explicit On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.ComponentModel

Namespace ParticipantServices
    
    Partial Public Class ParticipantServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Starts the request without blocking and returns at once. The base class uses the
        ''' "SaveStateUseCode" string to find a method of that name on this class and read its SOAP
        ''' attributes, so the literal, and the one-element argument array in parameter order, must
        ''' stay in step with that method. The callback runs when the reply arrives, and asyncState
        ''' is exposed to it through the returned IAsyncResult.
        ''' </summary>
        Public Function BeginSaveStateUseCode(ByVal StateUseCodeXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveStateUseCode", New Object() {StateUseCodeXml}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must receive the IAsyncResult produced by BeginSaveStateUseCode. If the call has not
        ''' finished yet, EndInvoke blocks until it does, and any exception the call raised is
        ''' thrown here rather than in Begin.
        ''' </summary>
        Public Function EndSaveStateUseCode(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The results array holds the return value first, followed by any out parameters. This
            ' operation has none, so index 0 is the whole reply. A Nothing element casts to a
            ' Nothing String.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Convenience overload that passes Nothing as userState. Use the two-argument form when
        ''' several calls may be in flight and the handler needs to tell their replies apart.
        ''' </summary>
        Public Overloads Sub SaveStateUseCodeAsync(ByVal StateUseCodeXml As String)
            Me.SaveStateUseCodeAsync(StateUseCodeXml, Nothing)
        End Sub
        
        Public Overloads Sub SaveStateUseCodeAsync(ByVal StateUseCodeXml As String, ByVal userState As Object)
            ' Creates the SendOrPostCallback once and reuses it on every later call, so repeated
            ' calls do not allocate a new delegate each time.
            If (Me.SaveStateUseCodeOperationCompleted Is Nothing) Then
                Me.SaveStateUseCodeOperationCompleted = AddressOf Me.OnSaveStateUseCodeOperationCompleted
            End If
            ' InvokeAsync returns immediately. The completion callback is posted through the
            ' synchronization context captured here, so handlers attached from a UI thread run
            ' back on that thread. userState travels unchanged to the completed event args.
            Me.InvokeAsync("SaveStateUseCode", New Object() {StateUseCodeXml}, Me.SaveStateUseCodeOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the InvokeCompletedEventArgs that the base class built for this call. A failed
        ''' or cancelled call arrives here through Error and Cancelled; nothing is thrown to the
        ''' caller.
        ''' </summary>
        Private Sub OnSaveStateUseCodeOperationCompleted(ByVal arg As Object)
            ' SaveStateUseCodeCompletedEvent is the delegate field VB keeps behind the
            ' SaveStateUseCodeCompleted event. It is Nothing while no handler is attached, and in
            ' that case the reply is dropped without building event args.
            If (Not (Me.SaveStateUseCodeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Rewraps the four base values into the operation-specific args type, so handlers
                ' receive exactly what the base call produced.
                RaiseEvent SaveStateUseCodeCompleted(Me, New SaveStateUseCodeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sets the SOAPAction value and the XML namespaces for this operation. With Wrapped
        ''' parameters and Literal use, the request body is an element named after the operation,
        ''' containing one child per parameter named after that parameter. Renaming gsControlXml
        ''' therefore changes the XML the service receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveGSControl", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveGSControl(ByVal gsControlXml As String) As String
            ' Blocks the calling thread until the reply arrives. A SOAP fault or a transport
            ' failure surfaces as an exception thrown from Invoke, before the cast below runs.
            Dim results() As Object = Me.Invoke("SaveGSControl", New Object() {gsControlXml})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginSaveGSControl(ByVal gsControlXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking counterpart of SaveGSControl. It reuses the SOAP attributes of the
            ' synchronous method found by the "SaveGSControl" name, so the two must keep the same
            ' name and parameter list.
            Return Me.BeginInvoke("SaveGSControl", New Object() {gsControlXml}, callback, asyncState)
        End Function
        
        Public Function EndSaveGSControl(ByVal asyncResult As System.IAsyncResult) As String
            ' Pairs only with an IAsyncResult from BeginSaveGSControl. Passing one from another
            ' Begin method would read that other operation's reply.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Same request as the two-argument overload, with no userState to identify the call when
        ''' it completes.
        ''' </summary>
        Public Overloads Sub SaveGSControlAsync(ByVal gsControlXml As String)
            Me.SaveGSControlAsync(gsControlXml, Nothing)
        End Sub
        
        Public Overloads Sub SaveGSControlAsync(ByVal gsControlXml As String, ByVal userState As Object)
            ' The field test is the only guard before assignment. After the first call the same
            ' delegate instance serves every later SaveGSControlAsync call.
            If (Me.SaveGSControlOperationCompleted Is Nothing) Then
                Me.SaveGSControlOperationCompleted = AddressOf Me.OnSaveGSControlOperationCompleted
            End If
            Me.InvokeAsync("SaveGSControl", New Object() {gsControlXml}, Me.SaveGSControlOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs on the context captured when SaveGSControlAsync was called. Its only work is to
        ''' forward the outcome to the SaveGSControlCompleted handlers.
        ''' </summary>
        Private Sub OnSaveGSControlOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveGSControlCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed through in that order to the
                ' SaveGSControlCompletedEventArgs constructor.
                RaiseEvent SaveGSControlCompleted(Me, New SaveGSControlCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Here the extension attribute is listed before SoapDocumentMethodAttribute. Attribute
        ''' order in VB has no effect, so this method is configured the same way as the others.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveGSChangeHouseholdId", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveGSChangeHouseholdId(ByVal gsChangeHouseholdIdXml As String) As String
            ' Sends the single XML string as the only wrapped parameter, named
            ' gsChangeHouseholdIdXml on the wire, and returns the service's string reply.
            Dim results() As Object = Me.Invoke("SaveGSChangeHouseholdId", New Object() {gsChangeHouseholdIdXml})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginSaveGSChangeHouseholdId(ByVal gsChangeHouseholdIdXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Passing Nothing as callback is allowed; the caller can then wait on the returned
            ' IAsyncResult or simply call EndSaveGSChangeHouseholdId, which blocks until the reply
            ' arrives.
            Return Me.BeginInvoke("SaveGSChangeHouseholdId", New Object() {gsChangeHouseholdIdXml}, callback, asyncState)
        End Function
        
        Public Function EndSaveGSChangeHouseholdId(ByVal asyncResult As System.IAsyncResult) As String
            ' Throws here if the remote call failed, so callers of the Begin/End pattern should
            ' wrap this line, not the Begin call, in error handling.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveGSChangeHouseholdIdAsync(ByVal gsChangeHouseholdIdXml As String)
            ' Delegates to the two-argument overload with a Nothing userState, so both overloads
            ' share the same callback setup.
            Me.SaveGSChangeHouseholdIdAsync(gsChangeHouseholdIdXml, Nothing)
        End Sub
        
        Public Overloads Sub SaveGSChangeHouseholdIdAsync(ByVal gsChangeHouseholdIdXml As String, ByVal userState As Object)
            ' Lazily creates the completion delegate, which points at
            ' OnSaveGSChangeHouseholdIdOperationCompleted below.
            If (Me.SaveGSChangeHouseholdIdOperationCompleted Is Nothing) Then
                Me.SaveGSChangeHouseholdIdOperationCompleted = AddressOf Me.OnSaveGSChangeHouseholdIdOperationCompleted
            End If
            ' The operation name string must match the synchronous method exactly, including case.
            ' A mismatch fails only when the call runs, not when the code is compiled.
            Me.InvokeAsync("SaveGSChangeHouseholdId", New Object() {gsChangeHouseholdIdXml}, Me.SaveGSChangeHouseholdIdOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveGSChangeHouseholdIdOperationCompleted(ByVal arg As Object)
            ' Skips raising when nothing listens. Because the test and the RaiseEvent are separate
            ' steps, a handler removed between them is simply not called.
            If (Not (Me.SaveGSChangeHouseholdIdCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveGSChangeHouseholdIdCompleted(Me, New SaveGSChangeHouseholdIdCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Read-only lookup keyed by a string StateWicId. The parameter name StateWicId becomes the
        ''' request element name under the wrapped style.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetGSChangeHouseholdId", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetGSChangeHouseholdId(ByVal StateWicId As String) As String
            ' The StateWicId string is sent as given; this method does no trimming or validation
            ' before the call.
            Dim results() As Object = Me.Invoke("GetGSChangeHouseholdId", New Object() {StateWicId})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetGSChangeHouseholdId(ByVal StateWicId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the lookup. The returned IAsyncResult is the only handle for getting the
            ' reply through EndGetGSChangeHouseholdId.
            Return Me.BeginInvoke("GetGSChangeHouseholdId", New Object() {StateWicId}, callback, asyncState)
        End Function
        
        Public Function EndGetGSChangeHouseholdId(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the reply string from element 0 once the lookup has finished, blocking until
            ' then if needed.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetGSChangeHouseholdIdAsync(ByVal StateWicId As String)
            ' Forwards with a Nothing userState to the overload that does the real work.
            Me.GetGSChangeHouseholdIdAsync(StateWicId, Nothing)
        End Sub
        
        Public Overloads Sub GetGSChangeHouseholdIdAsync(ByVal StateWicId As String, ByVal userState As Object)
            ' First-call initialization of the shared completion delegate for this lookup.
            If (Me.GetGSChangeHouseholdIdOperationCompleted Is Nothing) Then
                Me.GetGSChangeHouseholdIdOperationCompleted = AddressOf Me.OnGetGSChangeHouseholdIdOperationCompleted
            End If
            ' Each call starts its own request. Replies raise GetGSChangeHouseholdIdCompleted once
            ' per call, and userState ties each reply back to its request.
            Me.InvokeAsync("GetGSChangeHouseholdId", New Object() {StateWicId}, Me.GetGSChangeHouseholdIdOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetGSChangeHouseholdIdOperationCompleted(ByVal arg As Object)
            ' Guards against raising with no subscribers, which avoids allocating event args
            ' nobody would read.
            If (Not (Me.GetGSChangeHouseholdIdCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers should check Error and Cancelled on the args before using any result,
                ' since a failed call still reaches this line.
                RaiseEvent GetGSChangeHouseholdIdCompleted(Me, New GetGSChangeHouseholdIdCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Operation with no parameters, so the wrapped request element has no children.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetMedicalHomeListItems", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMedicalHomeListItems() As String
            ' New Object(-1) {} declares an upper bound of -1, which gives an array of length 0.
            ' That matches the method's empty parameter list; an array with elements would not
            ' match.
            Dim results() As Object = Me.Invoke("GetMedicalHomeListItems", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetMedicalHomeListItems(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The same zero-length argument array is passed to BeginInvoke.
            Return Me.BeginInvoke("GetMedicalHomeListItems", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetMedicalHomeListItems(ByVal asyncResult As System.IAsyncResult) As String
            ' Reads the string reply for the list-items request.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetMedicalHomeListItemsAsync()
            ' The no-argument overload forwards only a Nothing userState, since the operation
            ' itself takes no inputs.
            Me.GetMedicalHomeListItemsAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetMedicalHomeListItemsAsync(ByVal userState As Object)
            ' Creates the completion delegate on first use and reuses it afterwards.
            If (Me.GetMedicalHomeListItemsOperationCompleted Is Nothing) Then
                Me.GetMedicalHomeListItemsOperationCompleted = AddressOf Me.OnGetMedicalHomeListItemsOperationCompleted
            End If
            ' Passes the empty argument array together with the cached callback and the caller's
            ' userState.
            Me.InvokeAsync("GetMedicalHomeListItems", New Object(-1) {}, Me.GetMedicalHomeListItemsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetMedicalHomeListItemsOperationCompleted(ByVal arg As Object)
            ' Raises GetMedicalHomeListItemsCompleted only when at least one handler is attached.
            If (Not (Me.GetMedicalHomeListItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetMedicalHomeListItemsCompleted(Me, New GetMedicalHomeListItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes a single Boolean, which the wrapped request carries as an element named Active.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetAllOrganizations", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetAllOrganizations(ByVal Active As Boolean) As String
            ' Active is boxed into the Object array. Both True and False are sent to the service;
            ' this method does no filtering of its own.
            Dim results() As Object = Me.Invoke("GetAllOrganizations", New Object() {Active})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetAllOrganizations(ByVal Active As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begins the organizations request with the same single Boolean argument.
            Return Me.BeginInvoke("GetAllOrganizations", New Object() {Active}, callback, asyncState)
        End Function
        
        Public Function EndGetAllOrganizations(ByVal asyncResult As System.IAsyncResult) As String
            ' Retrieves the reply string, or rethrows the failure from the request.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetAllOrganizationsAsync(ByVal Active As Boolean)
            ' Supplies Nothing for userState and forwards Active unchanged.
            Me.GetAllOrganizationsAsync(Active, Nothing)
        End Sub
        
        Public Overloads Sub GetAllOrganizationsAsync(ByVal Active As Boolean, ByVal userState As Object)
            ' The delegate is cached in GetAllOrganizationsOperationCompleted so repeated calls
            ' share it.
            If (Me.GetAllOrganizationsOperationCompleted Is Nothing) Then
                Me.GetAllOrganizationsOperationCompleted = AddressOf Me.OnGetAllOrganizationsOperationCompleted
            End If
            Me.InvokeAsync("GetAllOrganizations", New Object() {Active}, Me.GetAllOrganizationsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAllOrganizationsOperationCompleted(ByVal arg As Object)
            ' Delivers the outcome to GetAllOrganizationsCompleted handlers, if any are attached.
            If (Not (Me.GetAllOrganizationsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAllOrganizationsCompleted(Me, New GetAllOrganizationsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Two-parameter operation. The request child elements are AgencyID and Active, in that
        ''' order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetMedicalClinics", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetMedicalClinics(ByVal AgencyID As String, ByVal Active As Boolean) As String
            ' Array order must match the declared parameter order. For example, {AgencyID, Active}
            ' maps element 0 to AgencyID and element 1 to Active; swapping them would send values
            ' under the wrong parameters.
            Dim results() As Object = Me.Invoke("GetMedicalClinics", New Object() {AgencyID, Active})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetMedicalClinics(ByVal AgencyID As String, ByVal Active As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The same two values in the same order, for the non-blocking form.
            Return Me.BeginInvoke("GetMedicalClinics", New Object() {AgencyID, Active}, callback, asyncState)
        End Function
        
        Public Function EndGetMedicalClinics(ByVal asyncResult As System.IAsyncResult) As String
            ' The reply is still a single string at index 0, even though the request has two
            ' inputs.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetMedicalClinicsAsync(ByVal AgencyID As String, ByVal Active As Boolean)
            ' Adds a Nothing userState and keeps the argument order unchanged.
            Me.GetMedicalClinicsAsync(AgencyID, Active, Nothing)
        End Sub
        
        Public Overloads Sub GetMedicalClinicsAsync(ByVal AgencyID As String, ByVal Active As Boolean, ByVal userState As Object)
            ' Lazily wires OnGetMedicalClinicsOperationCompleted as the completion target.
            If (Me.GetMedicalClinicsOperationCompleted Is Nothing) Then
                Me.GetMedicalClinicsOperationCompleted = AddressOf Me.OnGetMedicalClinicsOperationCompleted
            End If
            ' The argument array here must list AgencyID and Active in the same order as in
            ' GetMedicalClinics.
            Me.InvokeAsync("GetMedicalClinics", New Object() {AgencyID, Active}, Me.GetMedicalClinicsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetMedicalClinicsOperationCompleted(ByVal arg As Object)
            ' Skips the event when there are no subscribers.
            If (Not (Me.GetMedicalClinicsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetMedicalClinicsCompleted(Me, New GetMedicalClinicsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same two-parameter shape as GetMedicalClinics but a separate operation, so it has its
        ''' own action URI and method name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetMedicalProviders", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetMedicalProviders(ByVal AgencyID As String, ByVal Active As Boolean) As String
            ' The "GetMedicalProviders" literal selects this method's SOAP metadata. Copying the
            ' clinics line without changing the name would call the clinics operation instead.
            Dim results() As Object = Me.Invoke("GetMedicalProviders", New Object() {AgencyID, Active})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetMedicalProviders(ByVal AgencyID As String, ByVal Active As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking providers request, with arguments in declared order.
            Return Me.BeginInvoke("GetMedicalProviders", New Object() {AgencyID, Active}, callback, asyncState)
        End Function
        
        Public Function EndGetMedicalProviders(ByVal asyncResult As System.IAsyncResult) As String
            ' Ends the providers request and returns its string reply.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetMedicalProvidersAsync(ByVal AgencyID As String, ByVal Active As Boolean)
            ' Forwards to the three-argument overload with a Nothing userState.
            Me.GetMedicalProvidersAsync(AgencyID, Active, Nothing)
        End Sub
        
        Public Overloads Sub GetMedicalProvidersAsync(ByVal AgencyID As String, ByVal Active As Boolean, ByVal userState As Object)
            ' One delegate per operation. The providers field is kept separate from the clinics
            ' field, so each operation's replies go to its own handler.
            If (Me.GetMedicalProvidersOperationCompleted Is Nothing) Then
                Me.GetMedicalProvidersOperationCompleted = AddressOf Me.OnGetMedicalProvidersOperationCompleted
            End If
            Me.InvokeAsync("GetMedicalProviders", New Object() {AgencyID, Active}, Me.GetMedicalProvidersOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetMedicalProvidersOperationCompleted(ByVal arg As Object)
            ' Raises GetMedicalProvidersCompleted only when handlers are attached.
            If (Not (Me.GetMedicalProvidersCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetMedicalProvidersCompleted(Me, New GetMedicalProvidersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Single-record lookup keyed by an Integer MedicalClinicId, in contrast to the list calls,
        ''' which take an AgencyID string.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetMedicalClinic", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMedicalClinic(ByVal MedicalClinicId As Integer) As String
            ' The Integer id is boxed into the argument array. Values such as 0 or negative ids
            ' are sent as given, with no check here.
            Dim results() As Object = Me.Invoke("GetMedicalClinic", New Object() {MedicalClinicId})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetMedicalClinic(ByVal MedicalClinicId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the single-clinic lookup without blocking.
            Return Me.BeginInvoke("GetMedicalClinic", New Object() {MedicalClinicId}, callback, asyncState)
        End Function
        
        Public Function EndGetMedicalClinic(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the single-clinic reply string.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetMedicalClinicAsync(ByVal MedicalClinicId As Integer)
            ' No-userState shortcut to the overload below.
            Me.GetMedicalClinicAsync(MedicalClinicId, Nothing)
        End Sub
        
        Public Overloads Sub GetMedicalClinicAsync(ByVal MedicalClinicId As Integer, ByVal userState As Object)
            ' Creates the completion delegate once.
            If (Me.GetMedicalClinicOperationCompleted Is Nothing) Then
                Me.GetMedicalClinicOperationCompleted = AddressOf Me.OnGetMedicalClinicOperationCompleted
            End If
            ' Raises GetMedicalClinicCompleted later through the cached delegate.
            Me.InvokeAsync("GetMedicalClinic", New Object() {MedicalClinicId}, Me.GetMedicalClinicOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetMedicalClinicOperationCompleted(ByVal arg As Object)
            ' Forwards the result only when a handler is listening.
            If (Not (Me.GetMedicalClinicCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetMedicalClinicCompleted(Me, New GetMedicalClinicCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Single-provider lookup keyed by an Integer id; otherwise configured the same way as
        ''' GetMedicalClinic.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetMedicalProvider", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetMedicalProvider(ByVal MedicalProviderId As Integer) As String
            ' Boxes MedicalProviderId into a one-element array and returns the reply string.
            Dim results() As Object = Me.Invoke("GetMedicalProvider", New Object() {MedicalProviderId})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetMedicalProvider(ByVal MedicalProviderId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begins the provider lookup. Finish it with EndGetMedicalProvider on the returned
            ' IAsyncResult.
            Return Me.BeginInvoke("GetMedicalProvider", New Object() {MedicalProviderId}, callback, asyncState)
        End Function
        
        Public Function EndGetMedicalProvider(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the reply is ready if it has not arrived yet, then returns it.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetMedicalProviderAsync(ByVal MedicalProviderId As Integer)
            ' Passes Nothing as userState.
            Me.GetMedicalProviderAsync(MedicalProviderId, Nothing)
        End Sub
        
        Public Overloads Sub GetMedicalProviderAsync(ByVal MedicalProviderId As Integer, ByVal userState As Object)
            ' The completion delegate is created on first use only.
            If (Me.GetMedicalProviderOperationCompleted Is Nothing) Then
                Me.GetMedicalProviderOperationCompleted = AddressOf Me.OnGetMedicalProviderOperationCompleted
            End If
            Me.InvokeAsync("GetMedicalProvider", New Object() {MedicalProviderId}, Me.GetMedicalProviderOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetMedicalProviderOperationCompleted(ByVal arg As Object)
            ' Guards the event raise with a subscriber check.
            If (Not (Me.GetMedicalProviderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetMedicalProviderCompleted(Me, New GetMedicalProviderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The only operation in this group whose reply is a Boolean rather than a string.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/IsMedicalClinicInUse", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IsMedicalClinicInUse(ByVal MedicalClinicId As Integer) As Boolean
            ' Sends the clinic id and receives the reply as element 0.
            Dim results() As Object = Me.Invoke("IsMedicalClinicInUse", New Object() {MedicalClinicId})
            ' Under VB conversion rules, CType of Nothing to Boolean yields False. An empty
            ' element would therefore read as "not in use" rather than raising an error.
            Return CType(results(0),Boolean)
        End Function
        
        Public Function BeginIsMedicalClinicInUse(ByVal MedicalClinicId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the in-use check without blocking.
            Return Me.BeginInvoke("IsMedicalClinicInUse", New Object() {MedicalClinicId}, callback, asyncState)
        End Function
        
        Public Function EndIsMedicalClinicInUse(ByVal asyncResult As System.IAsyncResult) As Boolean
            ' The End form applies the same Boolean cast, so its result matches the synchronous
            ' call for the same reply.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub IsMedicalClinicInUseAsync(ByVal MedicalClinicId As Integer)
            ' Convenience form with a Nothing userState.
            Me.IsMedicalClinicInUseAsync(MedicalClinicId, Nothing)
        End Sub
        
        Public Overloads Sub IsMedicalClinicInUseAsync(ByVal MedicalClinicId As Integer, ByVal userState As Object)
            ' Lazily assigns the completion callback for the in-use check.
            If (Me.IsMedicalClinicInUseOperationCompleted Is Nothing) Then
                Me.IsMedicalClinicInUseOperationCompleted = AddressOf Me.OnIsMedicalClinicInUseOperationCompleted
            End If
            ' The handler receives the Boolean through IsMedicalClinicInUseCompletedEventArgs when
            ' the call completes.
            Me.InvokeAsync("IsMedicalClinicInUse", New Object() {MedicalClinicId}, Me.IsMedicalClinicInUseOperationCompleted, userState)
        End Sub
        
        Private Sub OnIsMedicalClinicInUseOperationCompleted(ByVal arg As Object)
            ' No event is raised, and no args are built, when no handler is attached.
            If (Not (Me.IsMedicalClinicInUseCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers should check Error and Cancelled before reading the Boolean result,
                ' since failed calls are delivered here too.
                RaiseEvent IsMedicalClinicInUseCompleted(Me, New IsMedicalClinicInUseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
