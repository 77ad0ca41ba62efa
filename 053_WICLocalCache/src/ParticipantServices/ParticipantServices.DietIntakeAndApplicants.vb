' Acts as the client side of a SOAP web service for participant, diet-intake and applicant
' records. Each remote operation is offered three ways: a blocking call, a Begin/End pair, and an
' event-based Async call. All three send the same request, because each passes the operation's
' method name and a positional argument array to the base SoapHttpClientProtocol. Every
' Invoke-based method here returns one string, taken from the first element of the response array.
' The event-based path creates a per-operation callback delegate on first use and hands it to
' InvokeAsync; that callback repackages the base InvokeCompletedEventArgs and raises the matching
' Completed event.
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
        
        ''' <summary>
        ''' Completion callback for the education-topics async call. The test on the event's backing
        ''' field skips building the args object when no handler is attached, since RaiseEvent would
        ''' do nothing in that case anyway.
        ''' </summary>
        Private Sub OnGetEducationTopicsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetEducationTopicsCompletedEvent) Is Nothing) Then
                ' The base class passes an InvokeCompletedEventArgs to this callback, so the cast
                ' holds for callbacks it raises. Results carries the response values, Error
                ' carries any fault, and Cancelled shows whether CancelAsync stopped the call.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' UserState is handed back unchanged, so a handler can tell which of several
                ' outstanding calls has finished.
                RaiseEvent GetEducationTopicsCompleted(Me, New GetEducationTopicsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetBFContactTopics", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetBFContactTopics() As String
            ' Invoke finds the method named by this string in order to read its SOAP attribute, so
            ' the string must match this method's own name. New Object(-1) {} is a zero-length
            ' array, since the operation takes no arguments. The call blocks until the response
            ' arrives, and a server fault surfaces here as an exception.
            Dim results() As Object = Me.Invoke("GetBFContactTopics", New Object(-1) {})
            ' With the wrapped parameter style, the return value sits at index 0 of the results
            ' array. A Nothing element stays Nothing after CType to String.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetBFContactTopics(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Returns at once without waiting for the response. The string name points BeginInvoke
            ' at the attributed GetBFContactTopics method above, so renaming that method without
            ' changing this string would break this path as well.
            Return Me.BeginInvoke("GetBFContactTopics", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetBFContactTopics(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke needs the IAsyncResult returned by the matching Begin call. It blocks
            ' while the request is still running and rethrows any fault raised during the call, so
            ' wrap this call rather than the Begin call in error handling.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetBFContactTopicsAsync()
            ' Passes Nothing as userState, which leaves handlers with no token to tell overlapping
            ' calls of this operation apart.
            Me.GetBFContactTopicsAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetBFContactTopicsAsync(ByVal userState As Object)
            ' The delegate is created on the first async call and reused by later calls, so
            ' repeated calls do not allocate a new one each time.
            If (Me.GetBFContactTopicsOperationCompleted Is Nothing) Then
                Me.GetBFContactTopicsOperationCompleted = AddressOf Me.OnGetBFContactTopicsOperationCompleted
            End If
            ' InvokeAsync runs the request in the background. It then calls the stored delegate
            ' through the synchronization context captured at this point, so in a forms
            ' application the Completed event arrives on the thread that started the call.
            ' CancelAsync takes the same userState to stop this request.
            Me.InvokeAsync("GetBFContactTopics", New Object(-1) {}, Me.GetBFContactTopicsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Mirrors the other completion callbacks: no args object is built when nothing subscribes
        ''' to GetBFContactTopicsCompleted.
        ''' </summary>
        Private Sub OnGetBFContactTopicsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetBFContactTopicsCompletedEvent) Is Nothing) Then
                ' Cancelled and Error are copied as-is, so handlers must check them before
                ' trusting the results.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetBFContactTopicsCompleted(Me, New GetBFContactTopicsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetDietIntakeAgeCategory", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetDietIntakeAgeCategory(ByVal wicStatusCode As String, ByVal ageMethodCode As String, ByVal age As Integer) As String
            ' The three values are sent by position, in the order this method declares them.
            ' Swapping wicStatusCode and ageMethodCode would send each under the other's element
            ' name, and the compiler cannot catch that because both are strings. Age is an Integer
            ' value, so it is always sent; a zero age goes out as 0 rather than being left out.
            Dim results() As Object = Me.Invoke("GetDietIntakeAgeCategory", New Object() {wicStatusCode, ageMethodCode, age})
            ' The category comes back as a raw string. Any parsing of it is left to the caller.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetDietIntakeAgeCategory(ByVal wicStatusCode As String, ByVal ageMethodCode As String, ByVal age As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' This argument array must list the same values in the same order as the synchronous
            ' call, because every request path serializes it against the parameter list of
            ' GetDietIntakeAgeCategory.
            Return Me.BeginInvoke("GetDietIntakeAgeCategory", New Object() {wicStatusCode, ageMethodCode, age}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetDietIntakeAgeCategory(ByVal asyncResult As System.IAsyncResult) As String
            ' Same unwrapping as the blocking call: index 0 of the results array, cast to String.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetDietIntakeAgeCategoryAsync(ByVal wicStatusCode As String, ByVal ageMethodCode As String, ByVal age As Integer)
            ' Forwards to the four-argument overload with a Nothing userState.
            Me.GetDietIntakeAgeCategoryAsync(wicStatusCode, ageMethodCode, age, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetDietIntakeAgeCategoryAsync(ByVal wicStatusCode As String, ByVal ageMethodCode As String, ByVal age As Integer, ByVal userState As Object)
            ' Lazily binds the completion callback, in the same way as every other async operation
            ' here.
            If (Me.GetDietIntakeAgeCategoryOperationCompleted Is Nothing) Then
                Me.GetDietIntakeAgeCategoryOperationCompleted = AddressOf Me.OnGetDietIntakeAgeCategoryOperationCompleted
            End If
            ' The argument order matches the synchronous and Begin variants, so all three paths
            ' produce the same request body.
            Me.InvokeAsync("GetDietIntakeAgeCategory", New Object() {wicStatusCode, ageMethodCode, age}, Me.GetDietIntakeAgeCategoryOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetDietIntakeAgeCategoryCompleted only when a handler is attached. The args
        ''' object built here carries the string result, any error, the cancel flag and the caller's
        ''' userState.
        ''' </summary>
        Private Sub OnGetDietIntakeAgeCategoryOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetDietIntakeAgeCategoryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetDietIntakeAgeCategoryCompleted(Me, New GetDietIntakeAgeCategoryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetInitialContacts", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetInitialContacts(ByVal StateWICID As String) As String
            ' StateWICID travels as the only argument. A Nothing value is placed into the array as
            ' it is, with no check before sending.
            Dim results() As Object = Me.Invoke("GetInitialContacts", New Object() {StateWICID})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetInitialContacts(ByVal StateWICID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Pair this call with EndGetInitialContacts, which must receive the IAsyncResult
            ' returned here.
            Return Me.BeginInvoke("GetInitialContacts", New Object() {StateWICID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetInitialContacts(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the request finishes if it has not already done so.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetInitialContactsAsync(ByVal StateWICID As String)
            ' Forwards to the two-argument overload with a Nothing userState.
            Me.GetInitialContactsAsync(StateWICID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetInitialContactsAsync(ByVal StateWICID As String, ByVal userState As Object)
            ' The delegate field starts as Nothing and is filled on the first async call.
            If (Me.GetInitialContactsOperationCompleted Is Nothing) Then
                Me.GetInitialContactsOperationCompleted = AddressOf Me.OnGetInitialContactsOperationCompleted
            End If
            ' Results come back through OnGetInitialContactsOperationCompleted and then through
            ' the GetInitialContactsCompleted event, not as a return value.
            Me.InvokeAsync("GetInitialContacts", New Object() {StateWICID}, Me.GetInitialContactsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Skips all work when no handler subscribes to GetInitialContactsCompleted.
        ''' </summary>
        Private Sub OnGetInitialContactsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetInitialContactsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetInitialContactsCompleted(Me, New GetInitialContactsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveDietIntake", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveDietIntake(ByVal dietIntakeContactXML As String) As String
            ' The XML is sent as a plain string parameter, so its markup travels as escaped text
            ' inside one element rather than as nested SOAP elements. The reply is also a single
            ' string.
            Dim results() As Object = Me.Invoke("SaveDietIntake", New Object() {dietIntakeContactXML})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveDietIntake(ByVal dietIntakeContactXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the same single-string request as SaveDietIntake, but returns at once.
            Return Me.BeginInvoke("SaveDietIntake", New Object() {dietIntakeContactXML}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveDietIntake(ByVal asyncResult As System.IAsyncResult) As String
            ' Any save failure reported by the server as a fault is rethrown here, not in
            ' BeginSaveDietIntake.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveDietIntakeAsync(ByVal dietIntakeContactXML As String)
            ' Forwards with a Nothing userState, so handlers cannot tell apart two saves running
            ' at the same time.
            Me.SaveDietIntakeAsync(dietIntakeContactXML, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveDietIntakeAsync(ByVal dietIntakeContactXML As String, ByVal userState As Object)
            ' The delegate is created on first use, as for the other operations.
            If (Me.SaveDietIntakeOperationCompleted Is Nothing) Then
                Me.SaveDietIntakeOperationCompleted = AddressOf Me.OnSaveDietIntakeOperationCompleted
            End If
            ' The save completes through OnSaveDietIntakeOperationCompleted and then the
            ' SaveDietIntakeCompleted event.
            Me.InvokeAsync("SaveDietIntake", New Object() {dietIntakeContactXML}, Me.SaveDietIntakeOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Builds SaveDietIntakeCompletedEventArgs only when a handler is attached.
        ''' </summary>
        Private Sub OnSaveDietIntakeOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveDietIntakeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveDietIntakeCompleted(Me, New SaveDietIntakeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetStateProfile", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetStateProfile() As String
            ' Takes no arguments, so the zero-length array again stands for an empty request body.
            ' The whole profile comes back as one string.
            Dim results() As Object = Me.Invoke("GetStateProfile", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetStateProfile(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same empty argument array as the blocking call.
            Return Me.BeginInvoke("GetStateProfile", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetStateProfile(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the profile arrives, or rethrows the call's fault.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetStateProfileAsync()
            ' Forwards with a Nothing userState.
            Me.GetStateProfileAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetStateProfileAsync(ByVal userState As Object)
            ' Binds OnGetStateProfileOperationCompleted the first time only.
            If (Me.GetStateProfileOperationCompleted Is Nothing) Then
                Me.GetStateProfileOperationCompleted = AddressOf Me.OnGetStateProfileOperationCompleted
            End If
            ' The profile is delivered through the GetStateProfileCompleted event.
            Me.InvokeAsync("GetStateProfile", New Object(-1) {}, Me.GetStateProfileOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Skips the args object when no handler is subscribed.
        ''' </summary>
        Private Sub OnGetStateProfileOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetStateProfileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetStateProfileCompleted(Me, New GetStateProfileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveApplicant", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveApplicant(ByVal member As String, ByVal household As String, ByVal bfAmount As String, ByVal ExpectedDeliveryDate As Date, ByVal LMPStartDate As Date, ByVal ActualDeliveryDate As Date, ByVal Priority As Integer) As String
            ' Seven values are sent in declared order. The three Date parameters are value types,
            ' so an unset date goes out as Date's default, midnight on 1 January 0001, rather than
            ' being left out. Priority is likewise always sent, with 0 when the caller supplies 0.
            ' Member, household and bfAmount are strings passed through without checks.
            Dim results() As Object = Me.Invoke("SaveApplicant", New Object() {member, household, bfAmount, ExpectedDeliveryDate, LMPStartDate, ActualDeliveryDate, Priority})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveApplicant(ByVal member As String, ByVal household As String, ByVal bfAmount As String, ByVal ExpectedDeliveryDate As Date, ByVal LMPStartDate As Date, ByVal ActualDeliveryDate As Date, ByVal Priority As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The argument array must keep the same seven-element order as SaveApplicant. Placing
            ' LMPStartDate before ExpectedDeliveryDate, for example, would swap the two dates on
            ' the server with no error, since both are Date values.
            Return Me.BeginInvoke("SaveApplicant", New Object() {member, household, bfAmount, ExpectedDeliveryDate, LMPStartDate, ActualDeliveryDate, Priority}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveApplicant(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the server's string reply, or rethrows any fault from the save.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveApplicantAsync(ByVal member As String, ByVal household As String, ByVal bfAmount As String, ByVal ExpectedDeliveryDate As Date, ByVal LMPStartDate As Date, ByVal ActualDeliveryDate As Date, ByVal Priority As Integer)
            ' Forwards all seven values with a Nothing userState.
            Me.SaveApplicantAsync(member, household, bfAmount, ExpectedDeliveryDate, LMPStartDate, ActualDeliveryDate, Priority, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveApplicantAsync(ByVal member As String, ByVal household As String, ByVal bfAmount As String, ByVal ExpectedDeliveryDate As Date, ByVal LMPStartDate As Date, ByVal ActualDeliveryDate As Date, ByVal Priority As Integer, ByVal userState As Object)
            ' Binds the completion delegate once and then reuses it.
            If (Me.SaveApplicantOperationCompleted Is Nothing) Then
                Me.SaveApplicantOperationCompleted = AddressOf Me.OnSaveApplicantOperationCompleted
            End If
            ' Same argument order as the blocking and Begin variants.
            Me.InvokeAsync("SaveApplicant", New Object() {member, household, bfAmount, ExpectedDeliveryDate, LMPStartDate, ActualDeliveryDate, Priority}, Me.SaveApplicantOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises SaveApplicantCompleted only when a handler exists.
        ''' </summary>
        Private Sub OnSaveApplicantOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveApplicantCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveApplicantCompleted(Me, New SaveApplicantCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetDietIntakeContact", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetDietIntakeContact(ByVal dietIntakeContactXML As String) As String
            ' Sends an XML string and receives a string, just as SaveDietIntake does. Both travel
            ' as escaped text in a single element.
            Dim results() As Object = Me.Invoke("GetDietIntakeContact", New Object() {dietIntakeContactXML})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetDietIntakeContact(ByVal dietIntakeContactXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Pair this call with EndGetDietIntakeContact, which must receive the IAsyncResult
            ' returned here.
            Return Me.BeginInvoke("GetDietIntakeContact", New Object() {dietIntakeContactXML}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetDietIntakeContact(ByVal asyncResult As System.IAsyncResult) As String
            ' Unwraps index 0 of the results array as a String.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetDietIntakeContactAsync(ByVal dietIntakeContactXML As String)
            ' Forwards with a Nothing userState.
            Me.GetDietIntakeContactAsync(dietIntakeContactXML, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetDietIntakeContactAsync(ByVal dietIntakeContactXML As String, ByVal userState As Object)
            ' Creates the delegate on first use.
            If (Me.GetDietIntakeContactOperationCompleted Is Nothing) Then
                Me.GetDietIntakeContactOperationCompleted = AddressOf Me.OnGetDietIntakeContactOperationCompleted
            End If
            ' The contact reaches the caller through the GetDietIntakeContactCompleted event.
            Me.InvokeAsync("GetDietIntakeContact", New Object() {dietIntakeContactXML}, Me.GetDietIntakeContactOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Builds the args object only when a handler is attached.
        ''' </summary>
        Private Sub OnGetDietIntakeContactOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetDietIntakeContactCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetDietIntakeContactCompleted(Me, New GetDietIntakeContactCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SearchForDuplicates", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SearchForDuplicates(ByVal lastname As String, ByVal firstname As String, ByVal dateOfBirth As String) As String
            ' The three search values are sent in declared order. DateOfBirth is a String here, so
            ' it goes out in whatever format the caller supplies, unlike
            ' VerifyWaitingListCriteria, which takes a Date. Swapping lastname and firstname would
            ' not be caught by the compiler, because all three parameters are strings.
            Dim results() As Object = Me.Invoke("SearchForDuplicates", New Object() {lastname, firstname, dateOfBirth})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSearchForDuplicates(ByVal lastname As String, ByVal firstname As String, ByVal dateOfBirth As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Keeps the lastname, firstname, dateOfBirth order of the blocking call.
            Return Me.BeginInvoke("SearchForDuplicates", New Object() {lastname, firstname, dateOfBirth}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSearchForDuplicates(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the search result as a raw string.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SearchForDuplicatesAsync(ByVal lastname As String, ByVal firstname As String, ByVal dateOfBirth As String)
            ' Forwards with a Nothing userState.
            Me.SearchForDuplicatesAsync(lastname, firstname, dateOfBirth, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SearchForDuplicatesAsync(ByVal lastname As String, ByVal firstname As String, ByVal dateOfBirth As String, ByVal userState As Object)
            ' Binds OnSearchForDuplicatesOperationCompleted on the first async call.
            If (Me.SearchForDuplicatesOperationCompleted Is Nothing) Then
                Me.SearchForDuplicatesOperationCompleted = AddressOf Me.OnSearchForDuplicatesOperationCompleted
            End If
            ' Same argument order as the blocking and Begin variants.
            Me.InvokeAsync("SearchForDuplicates", New Object() {lastname, firstname, dateOfBirth}, Me.SearchForDuplicatesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises SearchForDuplicatesCompleted only when it has subscribers.
        ''' </summary>
        Private Sub OnSearchForDuplicatesOperationCompleted(ByVal arg As Object)
            If (Not (Me.SearchForDuplicatesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SearchForDuplicatesCompleted(Me, New SearchForDuplicatesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/VerifyWaitingListCriteria", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function VerifyWaitingListCriteria(ByVal wicStatus As String, ByVal dateOfBirth As Date, ByVal hasVOCDocument As Boolean, ByVal StateWicID As String) As String
            ' DateOfBirth is a Date and hasVOCDocument is a Boolean; both are value types and
            ' always sent, so an unset flag goes out as False. The four values must stay in
            ' declared order, since only StateWicID and wicStatus share the String type and could
            ' be swapped silently.
            Dim results() As Object = Me.Invoke("VerifyWaitingListCriteria", New Object() {wicStatus, dateOfBirth, hasVOCDocument, StateWicID})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginVerifyWaitingListCriteria(ByVal wicStatus As String, ByVal dateOfBirth As Date, ByVal hasVOCDocument As Boolean, ByVal StateWicID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same four-element argument order as VerifyWaitingListCriteria.
            Return Me.BeginInvoke("VerifyWaitingListCriteria", New Object() {wicStatus, dateOfBirth, hasVOCDocument, StateWicID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndVerifyWaitingListCriteria(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the verification result as a raw string.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub VerifyWaitingListCriteriaAsync(ByVal wicStatus As String, ByVal dateOfBirth As Date, ByVal hasVOCDocument As Boolean, ByVal StateWicID As String)
            ' Forwards all four values with a Nothing userState.
            Me.VerifyWaitingListCriteriaAsync(wicStatus, dateOfBirth, hasVOCDocument, StateWicID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub VerifyWaitingListCriteriaAsync(ByVal wicStatus As String, ByVal dateOfBirth As Date, ByVal hasVOCDocument As Boolean, ByVal StateWicID As String, ByVal userState As Object)
            ' Creates the completion delegate once.
            If (Me.VerifyWaitingListCriteriaOperationCompleted Is Nothing) Then
                Me.VerifyWaitingListCriteriaOperationCompleted = AddressOf Me.OnVerifyWaitingListCriteriaOperationCompleted
            End If
            ' Results arrive through the VerifyWaitingListCriteriaCompleted event.
            Me.InvokeAsync("VerifyWaitingListCriteria", New Object() {wicStatus, dateOfBirth, hasVOCDocument, StateWicID}, Me.VerifyWaitingListCriteriaOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Skips the args object when no handler is attached.
        ''' </summary>
        Private Sub OnVerifyWaitingListCriteriaOperationCompleted(ByVal arg As Object)
            If (Not (Me.VerifyWaitingListCriteriaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent VerifyWaitingListCriteriaCompleted(Me, New VerifyWaitingListCriteriaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetOldHouseholdId", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetOldHouseholdId(ByVal HouseholdChangeId As String) As String
            ' HouseholdChangeId is the single argument. The reply, like every operation here, is a
            ' single string.
            Dim results() As Object = Me.Invoke("GetOldHouseholdId", New Object() {HouseholdChangeId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetOldHouseholdId(ByVal HouseholdChangeId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Pair this call with EndGetOldHouseholdId, which must receive the IAsyncResult
            ' returned here.
            Return Me.BeginInvoke("GetOldHouseholdId", New Object() {HouseholdChangeId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetOldHouseholdId(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any fault from the lookup and otherwise returns index 0 of the results
            ' array.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetOldHouseholdIdAsync(ByVal HouseholdChangeId As String)
            ' Forwards with a Nothing userState.
            Me.GetOldHouseholdIdAsync(HouseholdChangeId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetOldHouseholdIdAsync(ByVal HouseholdChangeId As String, ByVal userState As Object)
            ' Binds OnGetOldHouseholdIdOperationCompleted on the first call only.
            If (Me.GetOldHouseholdIdOperationCompleted Is Nothing) Then
                Me.GetOldHouseholdIdOperationCompleted = AddressOf Me.OnGetOldHouseholdIdOperationCompleted
            End If
            ' The answer reaches the caller through the GetOldHouseholdIdCompleted event.
            Me.InvokeAsync("GetOldHouseholdId", New Object() {HouseholdChangeId}, Me.GetOldHouseholdIdOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetOldHouseholdIdCompleted only when a handler is attached.
        ''' </summary>
        Private Sub OnGetOldHouseholdIdOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetOldHouseholdIdCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetOldHouseholdIdCompleted(Me, New GetOldHouseholdIdCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
