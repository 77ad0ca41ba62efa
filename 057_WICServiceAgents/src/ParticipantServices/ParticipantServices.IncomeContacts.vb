' Acts as the client side of a set of SOAP web-service operations on participants, income
' contacts, certifications, children, mothers and food categories. Each operation is sent as a
' document/literal wrapped message, with the arguments packed into an object array in parameter
' order and the first returned value cast to String. Most operations come in four calling styles
' that all resolve to the same operation name: a blocking call, a Begin/End pair on IAsyncResult,
' and an event-based Async overload. The event-based style keeps one lazily created callback
' delegate per operation and raises a matching Completed event with the result, error,
' cancellation flag and caller state.
Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization
Imports Wic.ServiceAgents.DataSyncSoapExtension

Namespace ParticipantServices

    Partial Public Class ParticipantServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' Completion callback handed to InvokeAsync for the SaveHousehold operation; it receives
        ''' the framework's InvokeCompletedEventArgs boxed as Object and re-wraps its Results,
        ''' Error, Cancelled and UserState in the operation-specific event args.
        ''' </summary>
        Private Sub OnSaveHouseholdOperationCompleted(ByVal arg As Object)
            ' Reads the event's hidden backing field, so no event args are built when no handler
            ' is attached.
            If (Not (Me.SaveHouseholdCompletedEvent) Is Nothing) Then
                ' The cast holds because SoapHttpClientProtocol passes InvokeCompletedEventArgs to
                ' every completion callback registered through InvokeAsync.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveHouseholdCompleted(Me, New SaveHouseholdCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' The action URI and both namespaces must match the service contract exactly, or the
        ''' server will not recognise the request. Wrapped style means the parameters travel as
        ''' child elements of a wrapper named after the operation. Begin/End and Async variants look
        ''' up this method by its operation name and reuse these attributes, including the SOAP
        ''' extension.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveParticipant", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function SaveParticipant(ByVal participant As String) As String
            ' The string passed to Invoke is used to find this method's metadata, so it must equal
            ' the method name; the array order must follow the parameter order.
            Dim results() As Object = Me.Invoke("SaveParticipant", New Object() {participant})
            ' For a wrapped response, element 0 of the results array holds the operation's return
            ' value; any further elements would be out or ByRef values, and this operation has
            ' none.
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Starts the request and returns at once. The callback runs when the response arrives, on
        ''' a thread chosen by the framework, and asyncState comes back through
        ''' IAsyncResult.AsyncState.
        ''' </summary>
        Public Function BeginSaveParticipant(ByVal participant As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveParticipant", New Object() {participant}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Accepts only the IAsyncResult returned by BeginSaveParticipant. EndInvoke blocks until
        ''' the call finishes and rethrows any SOAP fault or transport failure here, not in Begin.
        ''' </summary>
        Public Function EndSaveParticipant(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Passes Nothing as the user state, so the caller cannot tell concurrent calls apart
        ''' through the Completed event's UserState.
        ''' </summary>
        Public Overloads Sub SaveParticipantAsync(ByVal participant As String)
            Me.SaveParticipantAsync(participant, Nothing)
        End Sub

        Public Overloads Sub SaveParticipantAsync(ByVal participant As String, ByVal userState As Object)
            ' The delegate is created on first use and kept in the field, so later calls reuse one
            ' instance instead of allocating a new one each time.
            If (Me.SaveParticipantOperationCompleted Is Nothing) Then
                Me.SaveParticipantOperationCompleted = AddressOf Me.OnSaveParticipantOperationCompleted
            End If
            ' InvokeAsync captures the current synchronization context, so the completion callback
            ' and the SaveParticipantCompleted event run on the caller's context, for example a UI
            ' thread, rather than on a worker thread.
            Me.InvokeAsync("SaveParticipant", New Object() {participant}, Me.SaveParticipantOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Runs after SaveParticipant finishes, whether it succeeded, failed or was cancelled. The
        ''' error or cancellation is carried in the event args, not thrown here.
        ''' </summary>
        Private Sub OnSaveParticipantOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveParticipantCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveParticipantCompleted(Me, New SaveParticipantCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Same binding as the other operations; only the action URI and operation name differ, and
        ''' they must stay in step with the method name below.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetMemberIncomeContacts", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function GetMemberIncomeContacts(ByVal stateWicId As String) As String
            ' One string argument is sent as the single child of the GetMemberIncomeContacts
            ' wrapper element.
            Dim results() As Object = Me.Invoke("GetMemberIncomeContacts", New Object() {stateWicId})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Any callback receives the IAsyncResult; the caller must still pass it to
        ''' EndGetMemberIncomeContacts to get the string or see the error.
        ''' </summary>
        Public Function BeginGetMemberIncomeContacts(ByVal stateWicId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetMemberIncomeContacts", New Object() {stateWicId}, callback, asyncState)
        End Function

        Public Function EndGetMemberIncomeContacts(ByVal asyncResult As System.IAsyncResult) As String
            ' A server fault during GetMemberIncomeContacts surfaces as an exception from this
            ' EndInvoke call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        Public Overloads Sub GetMemberIncomeContactsAsync(ByVal stateWicId As String)
            Me.GetMemberIncomeContactsAsync(stateWicId, Nothing)
        End Sub

        ''' <summary>
        ''' userState is handed to InvokeAsync unchanged and returned as UserState on
        ''' GetMemberIncomeContactsCompleted, which lets a handler match a result to the request
        ''' that produced it.
        ''' </summary>
        Public Overloads Sub GetMemberIncomeContactsAsync(ByVal stateWicId As String, ByVal userState As Object)
            If (Me.GetMemberIncomeContactsOperationCompleted Is Nothing) Then
                Me.GetMemberIncomeContactsOperationCompleted = AddressOf Me.OnGetMemberIncomeContactsOperationCompleted
            End If
            Me.InvokeAsync("GetMemberIncomeContacts", New Object() {stateWicId}, Me.GetMemberIncomeContactsOperationCompleted, userState)
        End Sub

        Private Sub OnGetMemberIncomeContactsOperationCompleted(ByVal arg As Object)
            ' With no subscriber the finished call's result is dropped silently.
            If (Not (Me.GetMemberIncomeContactsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetMemberIncomeContactsCompleted(Me, New GetMemberIncomeContactsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Takes a string identifier plus a Date; XmlSerializer writes the Date as an xs:dateTime
        ''' element inside the request wrapper.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetIncomeContactByDate", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function GetIncomeContactByDate(ByVal stateWicId As String, ByVal screenDate As Date) As String
            ' Passing "A1" and a screening date builds the array {"A1", screenDate}, which becomes
            ' two child elements, stateWicId then screenDate, matching the parameter order.
            Dim results() As Object = Me.Invoke("GetIncomeContactByDate", New Object() {stateWicId, screenDate})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' The callback and asyncState follow the operation arguments and are not part of the SOAP
        ''' message; only the first two values are sent.
        ''' </summary>
        Public Function BeginGetIncomeContactByDate(ByVal stateWicId As String, ByVal screenDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetIncomeContactByDate", New Object() {stateWicId, screenDate}, callback, asyncState)
        End Function

        Public Function EndGetIncomeContactByDate(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        Public Overloads Sub GetIncomeContactByDateAsync(ByVal stateWicId As String, ByVal screenDate As Date)
            Me.GetIncomeContactByDateAsync(stateWicId, screenDate, Nothing)
        End Sub

        ''' <summary>
        ''' The same cached delegate serves every GetIncomeContactByDateAsync call on this proxy
        ''' instance, whatever the date or identifier.
        ''' </summary>
        Public Overloads Sub GetIncomeContactByDateAsync(ByVal stateWicId As String, ByVal screenDate As Date, ByVal userState As Object)
            If (Me.GetIncomeContactByDateOperationCompleted Is Nothing) Then
                Me.GetIncomeContactByDateOperationCompleted = AddressOf Me.OnGetIncomeContactByDateOperationCompleted
            End If
            Me.InvokeAsync("GetIncomeContactByDate", New Object() {stateWicId, screenDate}, Me.GetIncomeContactByDateOperationCompleted, userState)
        End Sub

        Private Sub OnGetIncomeContactByDateOperationCompleted(ByVal arg As Object)
            ' Results from InvokeCompletedEventArgs are passed on untouched; reading the typed
            ' result is left to GetIncomeContactByDateCompletedEventArgs.
            If (Not (Me.GetIncomeContactByDateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetIncomeContactByDateCompleted(Me, New GetIncomeContactByDateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Two arguments, a string payload and a Boolean flag, are sent as sibling elements of the
        ''' SaveIncomeContact wrapper.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveIncomeContact", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function SaveIncomeContact(ByVal incomeContact As String, ByVal isInvokedFromCGS As Boolean) As String
            ' The Boolean is boxed into the object array; swapping the order here would send the
            ' flag under the wrong element name and break deserialization on the server.
            Dim results() As Object = Me.Invoke("SaveIncomeContact", New Object() {incomeContact, isInvokedFromCGS})
            Return CType(results(0), String)
        End Function

        Public Function BeginSaveIncomeContact(ByVal incomeContact As String, ByVal isInvokedFromCGS As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin packs the same two arguments in the same order as the blocking call, so both
            ' paths send identical messages.
            Return Me.BeginInvoke("SaveIncomeContact", New Object() {incomeContact, isInvokedFromCGS}, callback, asyncState)
        End Function

        Public Function EndSaveIncomeContact(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' If the response carries no return element, element 0 is Nothing and this returns
            ' Nothing rather than throwing.
            Return CType(results(0), String)
        End Function

        Public Overloads Sub SaveIncomeContactAsync(ByVal incomeContact As String, ByVal isInvokedFromCGS As Boolean)
            Me.SaveIncomeContactAsync(incomeContact, isInvokedFromCGS, Nothing)
        End Sub

        ''' <summary>
        ''' Both arguments and the optional userState are forwarded together; the flag is not
        ''' checked on the client.
        ''' </summary>
        Public Overloads Sub SaveIncomeContactAsync(ByVal incomeContact As String, ByVal isInvokedFromCGS As Boolean, ByVal userState As Object)
            If (Me.SaveIncomeContactOperationCompleted Is Nothing) Then
                Me.SaveIncomeContactOperationCompleted = AddressOf Me.OnSaveIncomeContactOperationCompleted
            End If
            Me.InvokeAsync("SaveIncomeContact", New Object() {incomeContact, isInvokedFromCGS}, Me.SaveIncomeContactOperationCompleted, userState)
        End Sub

        Private Sub OnSaveIncomeContactOperationCompleted(ByVal arg As Object)
            ' The guard and the RaiseEvent both run on the context captured when
            ' SaveIncomeContactAsync was called.
            If (Not (Me.SaveIncomeContactCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveIncomeContactCompleted(Me, New SaveIncomeContactCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Takes one identifier string; the result string is whatever the service returns for
        ''' CreateIncomeContact.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/CreateIncomeContact", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function CreateIncomeContact(ByVal stateWicId As String) As String
            ' The call blocks the calling thread until the response is read or the proxy's Timeout
            ' expires, which raises a WebException.
            Dim results() As Object = Me.Invoke("CreateIncomeContact", New Object() {stateWicId})
            Return CType(results(0), String)
        End Function

        Public Function BeginCreateIncomeContact(ByVal stateWicId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The returned IAsyncResult must be kept and passed to EndCreateIncomeContact to read
            ' the result.
            Return Me.BeginInvoke("CreateIncomeContact", New Object() {stateWicId}, callback, asyncState)
        End Function

        Public Function EndCreateIncomeContact(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        Public Overloads Sub CreateIncomeContactAsync(ByVal stateWicId As String)
            Me.CreateIncomeContactAsync(stateWicId, Nothing)
        End Sub

        ''' <summary>
        ''' A non-Nothing userState also identifies this pending call to the base class, for example
        ''' when it is cancelled through CancelAsync.
        ''' </summary>
        Public Overloads Sub CreateIncomeContactAsync(ByVal stateWicId As String, ByVal userState As Object)
            If (Me.CreateIncomeContactOperationCompleted Is Nothing) Then
                Me.CreateIncomeContactOperationCompleted = AddressOf Me.OnCreateIncomeContactOperationCompleted
            End If
            Me.InvokeAsync("CreateIncomeContact", New Object() {stateWicId}, Me.CreateIncomeContactOperationCompleted, userState)
        End Sub

        Private Sub OnCreateIncomeContactOperationCompleted(ByVal arg As Object)
            ' A cancelled CreateIncomeContact still reaches this handler, with Cancelled set to
            ' True in the event args.
            If (Not (Me.CreateIncomeContactCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CreateIncomeContactCompleted(Me, New CreateIncomeContactCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Four arguments, three strings and a Date of birth, make up the CreatePseudoCertification
        ''' request; their element names come from these parameter names.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/CreatePseudoCertification", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function CreatePseudoCertification(ByVal certificationId As String, ByVal wicCategoryCode As String, ByVal stateWicId As String, ByVal dateOfBirth As Date) As String
            ' The array must list certificationId, wicCategoryCode, stateWicId and dateOfBirth in
            ' exactly this order, because the framework pairs array slots with parameters by
            ' position.
            Dim results() As Object = Me.Invoke("CreatePseudoCertification", New Object() {certificationId, wicCategoryCode, stateWicId, dateOfBirth})
            Return CType(results(0), String)
        End Function

        Public Function BeginCreatePseudoCertification(ByVal certificationId As String, ByVal wicCategoryCode As String, ByVal stateWicId As String, ByVal dateOfBirth As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin sends the same four values in the same order as the blocking call.
            Return Me.BeginInvoke("CreatePseudoCertification", New Object() {certificationId, wicCategoryCode, stateWicId, dateOfBirth}, callback, asyncState)
        End Function

        Public Function EndCreatePseudoCertification(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        Public Overloads Sub CreatePseudoCertificationAsync(ByVal certificationId As String, ByVal wicCategoryCode As String, ByVal stateWicId As String, ByVal dateOfBirth As Date)
            Me.CreatePseudoCertificationAsync(certificationId, wicCategoryCode, stateWicId, dateOfBirth, Nothing)
        End Sub

        ''' <summary>
        ''' Each of the four operation arguments is forwarded unchanged; the userState is added as
        ''' the last parameter only.
        ''' </summary>
        Public Overloads Sub CreatePseudoCertificationAsync(ByVal certificationId As String, ByVal wicCategoryCode As String, ByVal stateWicId As String, ByVal dateOfBirth As Date, ByVal userState As Object)
            If (Me.CreatePseudoCertificationOperationCompleted Is Nothing) Then
                Me.CreatePseudoCertificationOperationCompleted = AddressOf Me.OnCreatePseudoCertificationOperationCompleted
            End If
            Me.InvokeAsync("CreatePseudoCertification", New Object() {certificationId, wicCategoryCode, stateWicId, dateOfBirth}, Me.CreatePseudoCertificationOperationCompleted, userState)
        End Sub

        Private Sub OnCreatePseudoCertificationOperationCompleted(ByVal arg As Object)
            ' The handler fires once per completed CreatePseudoCertification call, carrying that
            ' call's own user state.
            If (Not (Me.CreatePseudoCertificationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CreatePseudoCertificationCompleted(Me, New CreatePseudoCertificationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' The only argument is a Date, serialized as xs:dateTime under the GetPossibleChildren
        ''' wrapper element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetPossibleChildren", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function GetPossibleChildren(ByVal deliveryDate As Date) As String
            ' A Date cannot be Nothing, so the request always carries a deliveryDate element; an
            ' unset Date is sent as Date.MinValue.
            Dim results() As Object = Me.Invoke("GetPossibleChildren", New Object() {deliveryDate})
            Return CType(results(0), String)
        End Function

        Public Function BeginGetPossibleChildren(ByVal deliveryDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetPossibleChildren", New Object() {deliveryDate}, callback, asyncState)
        End Function

        Public Function EndGetPossibleChildren(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Convenience overload that passes Nothing as the user state.
        ''' </summary>
        Public Overloads Sub GetPossibleChildrenAsync(ByVal deliveryDate As Date)
            Me.GetPossibleChildrenAsync(deliveryDate, Nothing)
        End Sub

        Public Overloads Sub GetPossibleChildrenAsync(ByVal deliveryDate As Date, ByVal userState As Object)
            If (Me.GetPossibleChildrenOperationCompleted Is Nothing) Then
                Me.GetPossibleChildrenOperationCompleted = AddressOf Me.OnGetPossibleChildrenOperationCompleted
            End If
            Me.InvokeAsync("GetPossibleChildren", New Object() {deliveryDate}, Me.GetPossibleChildrenOperationCompleted, userState)
        End Sub

        Private Sub OnGetPossibleChildrenOperationCompleted(ByVal arg As Object)
            ' Raises GetPossibleChildrenCompleted only when a handler is attached.
            If (Not (Me.GetPossibleChildrenCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetPossibleChildrenCompleted(Me, New GetPossibleChildrenCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Mirrors GetPossibleChildren, but sends a date of birth to the GetPossibleMothers
        ''' operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetPossibleMothers", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function GetPossibleMothers(ByVal dateOfBirth As Date) As String
            ' The one-element array holds the boxed Date; element 0 of the results holds the
            ' returned string.
            Dim results() As Object = Me.Invoke("GetPossibleMothers", New Object() {dateOfBirth})
            Return CType(results(0), String)
        End Function

        Public Function BeginGetPossibleMothers(ByVal dateOfBirth As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetPossibleMothers", New Object() {dateOfBirth}, callback, asyncState)
        End Function

        Public Function EndGetPossibleMothers(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        Public Overloads Sub GetPossibleMothersAsync(ByVal dateOfBirth As Date)
            Me.GetPossibleMothersAsync(dateOfBirth, Nothing)
        End Sub

        ''' <summary>
        ''' Reuses the GetPossibleMothers delegate field, so overlapping calls on this proxy share
        ''' one completion callback and are told apart only by userState.
        ''' </summary>
        Public Overloads Sub GetPossibleMothersAsync(ByVal dateOfBirth As Date, ByVal userState As Object)
            If (Me.GetPossibleMothersOperationCompleted Is Nothing) Then
                Me.GetPossibleMothersOperationCompleted = AddressOf Me.OnGetPossibleMothersOperationCompleted
            End If
            Me.InvokeAsync("GetPossibleMothers", New Object() {dateOfBirth}, Me.GetPossibleMothersOperationCompleted, userState)
        End Sub

        Private Sub OnGetPossibleMothersOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetPossibleMothersCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetPossibleMothersCompleted(Me, New GetPossibleMothersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Sends one string to the SaveCertification operation and returns the service's string
        ''' reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveCertification", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function SaveCertification(ByVal certification As String) As String
            ' Any SOAP fault from the server is thrown to the caller as a SoapException from
            ' Invoke.
            Dim results() As Object = Me.Invoke("SaveCertification", New Object() {certification})
            Return CType(results(0), String)
        End Function

        Public Function BeginSaveCertification(ByVal certification As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveCertification", New Object() {certification}, callback, asyncState)
        End Function

        Public Function EndSaveCertification(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        Public Overloads Sub SaveCertificationAsync(ByVal certification As String)
            Me.SaveCertificationAsync(certification, Nothing)
        End Sub

        ''' <summary>
        ''' The callback is created once here and then reused for all SaveCertification asynchronous
        ''' calls.
        ''' </summary>
        Public Overloads Sub SaveCertificationAsync(ByVal certification As String, ByVal userState As Object)
            If (Me.SaveCertificationOperationCompleted Is Nothing) Then
                Me.SaveCertificationOperationCompleted = AddressOf Me.OnSaveCertificationOperationCompleted
            End If
            Me.InvokeAsync("SaveCertification", New Object() {certification}, Me.SaveCertificationOperationCompleted, userState)
        End Sub

        Private Sub OnSaveCertificationOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveCertificationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveCertificationCompleted(Me, New SaveCertificationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Takes one identifier string and returns the service's reply for GetChild as a string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetChild", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function GetChild(ByVal stateWicId As String) As String
            ' One-element argument array, matching the single stateWicId parameter.
            Dim results() As Object = Me.Invoke("GetChild", New Object() {stateWicId})
            Return CType(results(0), String)
        End Function

        Public Function BeginGetChild(ByVal stateWicId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetChild", New Object() {stateWicId}, callback, asyncState)
        End Function

        Public Function EndGetChild(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        Public Overloads Sub GetChildAsync(ByVal stateWicId As String)
            Me.GetChildAsync(stateWicId, Nothing)
        End Sub

        ''' <summary>
        ''' Lazy delegate setup, then the request is queued with the caller's userState.
        ''' </summary>
        Public Overloads Sub GetChildAsync(ByVal stateWicId As String, ByVal userState As Object)
            If (Me.GetChildOperationCompleted Is Nothing) Then
                Me.GetChildOperationCompleted = AddressOf Me.OnGetChildOperationCompleted
            End If
            Me.InvokeAsync("GetChild", New Object() {stateWicId}, Me.GetChildOperationCompleted, userState)
        End Sub

        Private Sub OnGetChildOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetChildCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetChildCompleted(Me, New GetChildCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' The mixed-case operation name must match the service's operation name exactly, in the
        ''' action URI, the method name and the Invoke string, because SOAP matching is
        ''' case-sensitive.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetFoodCateGories", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function GetFoodCateGories(ByVal ageCategoryId As Integer) As String
            ' The Integer argument is boxed and serialized as an xs:int element.
            Dim results() As Object = Me.Invoke("GetFoodCateGories", New Object() {ageCategoryId})
            Return CType(results(0), String)
        End Function

        Public Function BeginGetFoodCateGories(ByVal ageCategoryId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin form sends the same single Integer argument as the blocking call.
            Return Me.BeginInvoke("GetFoodCateGories", New Object() {ageCategoryId}, callback, asyncState)
        End Function

        Public Function EndGetFoodCateGories(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Convenience overload that forwards with Nothing as the user state.
        ''' </summary>
        Public Overloads Sub GetFoodCateGoriesAsync(ByVal ageCategoryId As Integer)
            Me.GetFoodCateGoriesAsync(ageCategoryId, Nothing)
        End Sub

    End Class

End Namespace
