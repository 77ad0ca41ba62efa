' Exposes a set of remote operations on a SOAP web service (local-use captions and codes, medical
' providers and clinics, organizations, program locations) as client methods of the
' ParticipantServices class, which inherits SoapHttpClientProtocol. Each operation comes in three
' call styles that all use the same operation name and argument array: a blocking call through
' Invoke, a Begin/End pair through BeginInvoke and EndInvoke, and an event-based form through
' InvokeAsync. In the event-based form, one callback delegate per operation is stored on the
' instance and reused, and a private On...OperationCompleted handler turns the raw
' InvokeCompletedEventArgs into a typed Completed event. The Begin/End pair must be used together
' on the same instance, and every return value is read from slot zero of the result array.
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
        ''' The SOAP action sent in the header is the two literals joined, ending in
        ''' DoesLocalUseCaptionHaveAnswersRecorded; the split is only for line length. Literal use
        ''' with Wrapped style means the single argument travels as a child element inside a wrapper
        ''' element named after the operation, in the RequestNamespace. The reply is expected in
        ''' ResponseNamespace.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/DoesLocalUseCaptionHaveAnswersR"& _ 
            "ecorded", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DoesLocalUseCaptionHaveAnswersRecorded(ByVal LocalUseCaption As String) As Boolean
            ' Invoke looks up the SOAP method description by this exact name among this class's
            ' attributed methods. If the method is renamed without changing the string, or the
            ' string is changed, the lookup fails. The call blocks until the reply arrives or the
            ' request fails, and a SOAP fault or transport error is thrown to the caller.
            Dim results() As Object = Me.Invoke("DoesLocalUseCaptionHaveAnswersRecorded", New Object() {LocalUseCaption})
            ' Slot zero holds the deserialized return value. Under VB rules, a Nothing here would
            ' convert to False rather than throw.
            Return CType(results(0),Boolean)
        End Function
        
        '<remarks/>
        Public Function BeginDoesLocalUseCaptionHaveAnswersRecorded(ByVal LocalUseCaption As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Returns at once with an IAsyncResult. The same object must later be handed to
            ' EndDoesLocalUseCaptionHaveAnswersRecorded on this instance to collect the answer.
            ' The callback, if given, runs when the call finishes.
            Return Me.BeginInvoke("DoesLocalUseCaptionHaveAnswersRecorded", New Object() {LocalUseCaption}, callback, asyncState)
        End Function
        
        '<remarks/>
        Public Function EndDoesLocalUseCaptionHaveAnswersRecorded(ByVal asyncResult As System.IAsyncResult) As Boolean
            ' EndInvoke waits if the call is still running. Any error from the request is thrown
            ' here, not in the Begin call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        '<remarks/>
        Public Overloads Sub DoesLocalUseCaptionHaveAnswersRecordedAsync(ByVal LocalUseCaption As String)
            ' Passing Nothing as userState means the Completed handler cannot tell which call
            ' finished when several are outstanding at once.
            Me.DoesLocalUseCaptionHaveAnswersRecordedAsync(LocalUseCaption, Nothing)
        End Sub
        
        '<remarks/>
        Public Overloads Sub DoesLocalUseCaptionHaveAnswersRecordedAsync(ByVal LocalUseCaption As String, ByVal userState As Object)
            ' The delegate is built only on the first event-based call and then kept in the field.
            ' Later calls reuse it instead of allocating a new delegate each time.
            If (Me.DoesLocalUseCaptionHaveAnswersRecordedOperationCompleted Is Nothing) Then
                Me.DoesLocalUseCaptionHaveAnswersRecordedOperationCompleted = AddressOf Me.OnDoesLocalUseCaptionHaveAnswersRecordedOperationCompleted
            End If
            ' InvokeAsync captures the caller's synchronization context when it starts. It then
            ' posts the stored delegate back to that context with an InvokeCompletedEventArgs, so
            ' on a UI thread the Completed event fires on that UI thread.
            Me.InvokeAsync("DoesLocalUseCaptionHaveAnswersRecorded", New Object() {LocalUseCaption}, Me.DoesLocalUseCaptionHaveAnswersRecordedOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the completion posted by InvokeAsync. The arg parameter is typed Object only to
        ''' fit the callback signature.
        ''' </summary>
        Private Sub OnDoesLocalUseCaptionHaveAnswersRecordedOperationCompleted(ByVal arg As Object)
            ' The Event-suffixed name is the hidden backing field of the Completed event. It is
            ' Nothing when no handler is attached, and in that case the cast and the event-args
            ' allocation are skipped.
            If (Not (Me.DoesLocalUseCaptionHaveAnswersRecordedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed through unchanged. When the
                ' call failed, Error is set and Results carries no usable answer, so handlers must
                ' check Error before reading the result.
                RaiseEvent DoesLocalUseCaptionHaveAnswersRecordedCompleted(Me, New DoesLocalUseCaptionHaveAnswersRecordedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The attributes are listed in the opposite order from the neighbouring operations.
        ''' Attribute order has no effect, so this method is bound exactly like the others.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/IsMedicalProviderInUse", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function IsMedicalProviderInUse(ByVal MedicalProviderId As Integer) As Boolean
            ' The Integer is boxed into the argument array. With wrapped literal style, the
            ' parameter name MedicalProviderId becomes the element name on the wire by default, so
            ' renaming the parameter changes the request the service receives.
            Dim results() As Object = Me.Invoke("IsMedicalProviderInUse", New Object() {MedicalProviderId})
            ' The Boolean answer is unboxed from slot zero. For example, a reply element holding
            ' true yields True here.
            Return CType(results(0),Boolean)
        End Function
        
        '<remarks/>
        Public Function BeginIsMedicalProviderInUse(ByVal MedicalProviderId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The argument array is built the same way as in the blocking call, so both styles
            ' send identical request bodies.
            Return Me.BeginInvoke("IsMedicalProviderInUse", New Object() {MedicalProviderId}, callback, asyncState)
        End Function
        
        '<remarks/>
        Public Function EndIsMedicalProviderInUse(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' If the reply slot were Nothing, this conversion would give False, so False cannot
            ' tell "not in use" apart from an empty reply.
            Return CType(results(0),Boolean)
        End Function
        
        '<remarks/>
        Public Overloads Sub IsMedicalProviderInUseAsync(ByVal MedicalProviderId As Integer)
            ' Delegates to the two-argument overload, so the lazy delegate setup below runs for
            ' both entry points.
            Me.IsMedicalProviderInUseAsync(MedicalProviderId, Nothing)
        End Sub
        
        '<remarks/>
        Public Overloads Sub IsMedicalProviderInUseAsync(ByVal MedicalProviderId As Integer, ByVal userState As Object)
            ' The delegate is created once per client instance and shared by every later
            ' IsMedicalProviderInUseAsync call on that instance.
            If (Me.IsMedicalProviderInUseOperationCompleted Is Nothing) Then
                Me.IsMedicalProviderInUseOperationCompleted = AddressOf Me.OnIsMedicalProviderInUseOperationCompleted
            End If
            ' The call returns immediately. The outcome arrives only through
            ' OnIsMedicalProviderInUseOperationCompleted and the IsMedicalProviderInUseCompleted
            ' event.
            Me.InvokeAsync("IsMedicalProviderInUse", New Object() {MedicalProviderId}, Me.IsMedicalProviderInUseOperationCompleted, userState)
        End Sub
        
        Private Sub OnIsMedicalProviderInUseOperationCompleted(ByVal arg As Object)
            ' With no subscriber attached, a finished call, including a failed one, is silently
            ' dropped here.
            If (Not (Me.IsMedicalProviderInUseCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The raw object array is wrapped in the operation-specific event-args type, so
                ' subscribers receive a typed object rather than the bare Results array.
                RaiseEvent IsMedicalProviderInUseCompleted(Me, New IsMedicalProviderInUseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The organization is passed as one XML string, not as a structured object. The serializer
        ''' escapes its angle brackets as text inside the wrapper element, and the service must
        ''' parse it itself.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveOrganization", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveOrganization(ByVal organizationXml As String) As String
            ' The parameter name organizationXml becomes the request element name, so it has to
            ' match what the service expects.
            Dim results() As Object = Me.Invoke("SaveOrganization", New Object() {organizationXml})
            ' The service's answer is a string, read from slot zero. A nil reply converts to
            ' Nothing rather than an empty string.
            Return CType(results(0),String)
        End Function
        
        '<remarks/>
        Public Function BeginSaveOrganization(ByVal organizationXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin and End must be paired on this client instance. Calling EndSaveOrganization
            ' with an IAsyncResult from another operation's Begin call is not a valid pairing.
            Return Me.BeginInvoke("SaveOrganization", New Object() {organizationXml}, callback, asyncState)
        End Function
        
        '<remarks/>
        Public Function EndSaveOrganization(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The string result comes back only after EndInvoke has waited for completion and
            ' rethrown any failure.
            Return CType(results(0),String)
        End Function
        
        '<remarks/>
        Public Overloads Sub SaveOrganizationAsync(ByVal organizationXml As String)
            Me.SaveOrganizationAsync(organizationXml, Nothing)
        End Sub
        
        '<remarks/>
        Public Overloads Sub SaveOrganizationAsync(ByVal organizationXml As String, ByVal userState As Object)
            ' The same lazy, once-per-instance delegate setup as the other operations. Each
            ' operation keeps its own field, so completions of different operations never share a
            ' handler.
            If (Me.SaveOrganizationOperationCompleted Is Nothing) Then
                Me.SaveOrganizationOperationCompleted = AddressOf Me.OnSaveOrganizationOperationCompleted
            End If
            ' userState is carried through to the Completed event unchanged. A distinct object per
            ' call lets a handler match each save to its request.
            Me.InvokeAsync("SaveOrganization", New Object() {organizationXml}, Me.SaveOrganizationOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveOrganizationOperationCompleted(ByVal arg As Object)
            ' Skipping the work when nobody listens also means any error from the save goes
            ' unreported in the event-based path.
            If (Not (Me.SaveOrganizationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Error and Cancelled flags from the transport layer are forwarded together
                ' with the results, so a failed save surfaces through the event args rather than
                ' as an exception.
                RaiseEvent SaveOrganizationCompleted(Me, New SaveOrganizationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The attribute order is reversed here as well, which does not affect binding. The action
        ''' URI ends in SaveMedicalClinic, the same name passed to Invoke below.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveMedicalClinic", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveMedicalClinic(ByVal MedicalClinicXml As String) As String
            ' The clinic travels as an XML string in an element named MedicalClinicXml. The
            ' service sees that text only after the serializer has unescaped it.
            Dim results() As Object = Me.Invoke("SaveMedicalClinic", New Object() {MedicalClinicXml})
            ' Slot zero is converted to String. Any further parsing of the returned text is left
            ' to the caller.
            Return CType(results(0),String)
        End Function
        
        '<remarks/>
        Public Function BeginSaveMedicalClinic(ByVal MedicalClinicXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the same one-element argument array as the blocking SaveMedicalClinic, with
            ' the optional callback and state handed to BeginInvoke.
            Return Me.BeginInvoke("SaveMedicalClinic", New Object() {MedicalClinicXml}, callback, asyncState)
        End Function
        
        '<remarks/>
        Public Function EndSaveMedicalClinic(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Rethrown errors from the request surface on this line's EndInvoke call, before the
            ' conversion runs.
            Return CType(results(0),String)
        End Function
        
        '<remarks/>
        Public Overloads Sub SaveMedicalClinicAsync(ByVal MedicalClinicXml As String)
            Me.SaveMedicalClinicAsync(MedicalClinicXml, Nothing)
        End Sub
        
        '<remarks/>
        Public Overloads Sub SaveMedicalClinicAsync(ByVal MedicalClinicXml As String, ByVal userState As Object)
            ' The handler field is filled on first use, so the first SaveMedicalClinicAsync call
            ' on an instance sets it and all later calls reuse it.
            If (Me.SaveMedicalClinicOperationCompleted Is Nothing) Then
                Me.SaveMedicalClinicOperationCompleted = AddressOf Me.OnSaveMedicalClinicOperationCompleted
            End If
            ' Several saves may be in flight at once. Each one completes separately through the
            ' shared delegate, told apart only by its userState.
            Me.InvokeAsync("SaveMedicalClinic", New Object() {MedicalClinicXml}, Me.SaveMedicalClinicOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveMedicalClinicOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveMedicalClinicCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Cancelled is reported as it was passed in. A cancelled call still raises
                ' SaveMedicalClinicCompleted, with the flag set.
                RaiseEvent SaveMedicalClinicCompleted(Me, New SaveMedicalClinicCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same wrapped-literal binding as the other save operations. The action URI ends in
        ''' SaveMedicalProvider, matching the Invoke name below.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveMedicalProvider", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveMedicalProvider(ByVal MedicalProviderXml As String) As String
            ' Invoke blocks the calling thread for the full round trip. On a UI thread,
            ' SaveMedicalProviderAsync avoids freezing the interface.
            Dim results() As Object = Me.Invoke("SaveMedicalProvider", New Object() {MedicalProviderXml})
            Return CType(results(0),String)
        End Function
        
        '<remarks/>
        Public Function BeginSaveMedicalProvider(ByVal MedicalProviderXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Control returns before the request completes. The IAsyncResult is the only handle
            ' for collecting the answer later.
            Return Me.BeginInvoke("SaveMedicalProvider", New Object() {MedicalProviderXml}, callback, asyncState)
        End Function
        
        '<remarks/>
        Public Function EndSaveMedicalProvider(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Converts the string reply from slot zero after EndInvoke has confirmed the call
            ' succeeded.
            Return CType(results(0),String)
        End Function
        
        '<remarks/>
        Public Overloads Sub SaveMedicalProviderAsync(ByVal MedicalProviderXml As String)
            ' Forwards with Nothing as the state, so Completed handlers receive Nothing in
            ' UserState for calls made through this overload.
            Me.SaveMedicalProviderAsync(MedicalProviderXml, Nothing)
        End Sub
        
        '<remarks/>
        Public Overloads Sub SaveMedicalProviderAsync(ByVal MedicalProviderXml As String, ByVal userState As Object)
            ' Once-per-instance creation of the completion delegate for this operation.
            If (Me.SaveMedicalProviderOperationCompleted Is Nothing) Then
                Me.SaveMedicalProviderOperationCompleted = AddressOf Me.OnSaveMedicalProviderOperationCompleted
            End If
            ' The XML string is placed as the only argument. The completion comes back through
            ' OnSaveMedicalProviderOperationCompleted on the context captured here.
            Me.InvokeAsync("SaveMedicalProvider", New Object() {MedicalProviderXml}, Me.SaveMedicalProviderOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveMedicalProviderOperationCompleted(ByVal arg As Object)
            ' The check reads the event's backing field directly, so the cost of building event
            ' args is paid only when a handler is attached.
            If (Not (Me.SaveMedicalProviderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args object is built from the four parts of the raw completion args in
                ' the same order as every other operation here.
                RaiseEvent SaveMedicalProviderCompleted(Me, New SaveMedicalProviderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The caption save uses the same action-URI pattern: the namespace followed by the
        ''' operation name.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveLocalUseCaption", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveLocalUseCaption(ByVal localUseCaptionXml As String) As String
            ' The element name localUseCaptionXml comes from this parameter name, and its casing
            ' is kept as written.
            Dim results() As Object = Me.Invoke("SaveLocalUseCaption", New Object() {localUseCaptionXml})
            ' The string reply from slot zero is returned as is, with no parsing or validation on
            ' the client side.
            Return CType(results(0),String)
        End Function
        
        '<remarks/>
        Public Function BeginSaveLocalUseCaption(ByVal localUseCaptionXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin form shares the operation name with Invoke, so both map to the same SOAP
            ' method description.
            Return Me.BeginInvoke("SaveLocalUseCaption", New Object() {localUseCaptionXml}, callback, asyncState)
        End Function
        
        '<remarks/>
        Public Function EndSaveLocalUseCaption(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' EndInvoke must be called exactly once for each Begin call to retrieve the result or
            ' the error.
            Return CType(results(0),String)
        End Function
        
        '<remarks/>
        Public Overloads Sub SaveLocalUseCaptionAsync(ByVal localUseCaptionXml As String)
            ' The single-argument overload is a shorthand that supplies no state object.
            Me.SaveLocalUseCaptionAsync(localUseCaptionXml, Nothing)
        End Sub
        
        '<remarks/>
        Public Overloads Sub SaveLocalUseCaptionAsync(ByVal localUseCaptionXml As String, ByVal userState As Object)
            ' Lazily fills this operation's own delegate field, which is separate from the code
            ' and caption-list operations.
            If (Me.SaveLocalUseCaptionOperationCompleted Is Nothing) Then
                Me.SaveLocalUseCaptionOperationCompleted = AddressOf Me.OnSaveLocalUseCaptionOperationCompleted
            End If
            ' No result is returned here. Callers must subscribe to SaveLocalUseCaptionCompleted
            ' before or right after starting the call.
            Me.InvokeAsync("SaveLocalUseCaption", New Object() {localUseCaptionXml}, Me.SaveLocalUseCaptionOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveLocalUseCaptionOperationCompleted(ByVal arg As Object)
            ' Without a subscriber, the completion of a caption save is discarded.
            If (Not (Me.SaveLocalUseCaptionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the outcome in typed form. UserState lets the handler match the result
                ' to its originating call.
                RaiseEvent SaveLocalUseCaptionCompleted(Me, New SaveLocalUseCaptionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Attribute order is reversed relative to the neighbouring operations, with no effect on
        ''' how the method is bound.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveLocalUseCode", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveLocalUseCode(ByVal localUseCodeXml As String) As String
            ' The code record is sent as XML text in the localUseCodeXml element, escaped by the
            ' serializer.
            Dim results() As Object = Me.Invoke("SaveLocalUseCode", New Object() {localUseCodeXml})
            ' Slot zero holds the string reply, which is returned without any client-side
            ' interpretation.
            Return CType(results(0),String)
        End Function
        
        '<remarks/>
        Public Function BeginSaveLocalUseCode(ByVal localUseCodeXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same argument array as the blocking call, so the request bodies match.
            Return Me.BeginInvoke("SaveLocalUseCode", New Object() {localUseCodeXml}, callback, asyncState)
        End Function
        
        '<remarks/>
        Public Function EndSaveLocalUseCode(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Failures are thrown from the EndInvoke call that precedes this conversion.
            Return CType(results(0),String)
        End Function
        
        '<remarks/>
        Public Overloads Sub SaveLocalUseCodeAsync(ByVal localUseCodeXml As String)
            ' Forwards with no state object to the full overload below.
            Me.SaveLocalUseCodeAsync(localUseCodeXml, Nothing)
        End Sub
        
        '<remarks/>
        Public Overloads Sub SaveLocalUseCodeAsync(ByVal localUseCodeXml As String, ByVal userState As Object)
            ' Once-per-instance delegate setup for SaveLocalUseCode completions.
            If (Me.SaveLocalUseCodeOperationCompleted Is Nothing) Then
                Me.SaveLocalUseCodeOperationCompleted = AddressOf Me.OnSaveLocalUseCodeOperationCompleted
            End If
            ' Completion is posted back to the caller's synchronization context through the stored
            ' delegate.
            Me.InvokeAsync("SaveLocalUseCode", New Object() {localUseCodeXml}, Me.SaveLocalUseCodeOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveLocalUseCodeOperationCompleted(ByVal arg As Object)
            ' Reads the hidden backing field of the SaveLocalUseCodeCompleted event to see whether
            ' any handler is attached.
            If (Not (Me.SaveLocalUseCodeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the raw completion data in the typed args for this operation.
                RaiseEvent SaveLocalUseCodeCompleted(Me, New SaveLocalUseCodeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The lookup argument captionId is sent as a string, even though it names an id.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetLocalUseCodes", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetLocalUseCodes(ByVal captionId As String) As String
            ' With Wrapped style, the wrapper element is named GetLocalUseCodes and holds a single
            ' captionId child element.
            Dim results() As Object = Me.Invoke("GetLocalUseCodes", New Object() {captionId})
            ' The list comes back as one string, not as a collection. Turning it into items is
            ' left to the caller.
            Return CType(results(0),String)
        End Function
        
        '<remarks/>
        Public Function BeginGetLocalUseCodes(ByVal captionId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the lookup without blocking. Pair it with EndGetLocalUseCodes on the same
            ' client.
            Return Me.BeginInvoke("GetLocalUseCodes", New Object() {captionId}, callback, asyncState)
        End Function
        
        '<remarks/>
        Public Function EndGetLocalUseCodes(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The returned string becomes available only after EndInvoke has waited for completion
            ' and rethrown any error.
            Return CType(results(0),String)
        End Function
        
        '<remarks/>
        Public Overloads Sub GetLocalUseCodesAsync(ByVal captionId As String)
            ' Shorthand for the overload below with UserState set to Nothing.
            Me.GetLocalUseCodesAsync(captionId, Nothing)
        End Sub
        
        '<remarks/>
        Public Overloads Sub GetLocalUseCodesAsync(ByVal captionId As String, ByVal userState As Object)
            ' The delegate for this lookup is created on first use and reused by every later call
            ' on this instance.
            If (Me.GetLocalUseCodesOperationCompleted Is Nothing) Then
                Me.GetLocalUseCodesOperationCompleted = AddressOf Me.OnGetLocalUseCodesOperationCompleted
            End If
            ' Results arrive through OnGetLocalUseCodesOperationCompleted on the captured
            ' synchronization context.
            Me.InvokeAsync("GetLocalUseCodes", New Object() {captionId}, Me.GetLocalUseCodesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetLocalUseCodesOperationCompleted(ByVal arg As Object)
            ' Results are dropped when GetLocalUseCodesCompleted has no handlers attached.
            If (Not (Me.GetLocalUseCodesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Typed args carry the string result along with the Error and Cancelled flags.
                RaiseEvent GetLocalUseCodesCompleted(Me, New GetLocalUseCodesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Captions are looked up by agencyId, passed as a string in an element of that name.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetLocalUseCaptions", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetLocalUseCaptions(ByVal agencyId As String) As String
            ' A blocking round trip. Errors surface as exceptions from Invoke.
            Dim results() As Object = Me.Invoke("GetLocalUseCaptions", New Object() {agencyId})
            ' Slot zero is converted to String, and a nil reply becomes Nothing.
            Return CType(results(0),String)
        End Function
        
        '<remarks/>
        Public Function BeginGetLocalUseCaptions(ByVal agencyId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The async state object is handed back unchanged through the IAsyncResult.
            Return Me.BeginInvoke("GetLocalUseCaptions", New Object() {agencyId}, callback, asyncState)
        End Function
        
        '<remarks/>
        Public Function EndGetLocalUseCaptions(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Reads slot zero once EndInvoke has returned without throwing.
            Return CType(results(0),String)
        End Function
        
        '<remarks/>
        Public Overloads Sub GetLocalUseCaptionsAsync(ByVal agencyId As String)
            ' Forwards to the full overload with no state object.
            Me.GetLocalUseCaptionsAsync(agencyId, Nothing)
        End Sub
        
        '<remarks/>
        Public Overloads Sub GetLocalUseCaptionsAsync(ByVal agencyId As String, ByVal userState As Object)
            ' Once-per-instance setup of the completion delegate for this operation.
            If (Me.GetLocalUseCaptionsOperationCompleted Is Nothing) Then
                Me.GetLocalUseCaptionsOperationCompleted = AddressOf Me.OnGetLocalUseCaptionsOperationCompleted
            End If
            ' Starts the call without blocking. The outcome is delivered only through the
            ' Completed event.
            Me.InvokeAsync("GetLocalUseCaptions", New Object() {agencyId}, Me.GetLocalUseCaptionsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetLocalUseCaptionsOperationCompleted(ByVal arg As Object)
            ' No event args are built when no handler is attached.
            If (Not (Me.GetLocalUseCaptionsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the raw completion in typed form, so handlers read the captions without
                ' casting.
                RaiseEvent GetLocalUseCaptionsCompleted(Me, New GetLocalUseCaptionsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The attributes are reversed in order here too, with no effect on binding.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetProgramOrganizations", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetProgramOrganizations(ByVal programLevel As String) As String
            ' programLevel is sent as a string element named after the parameter.
            Dim results() As Object = Me.Invoke("GetProgramOrganizations", New Object() {programLevel})
            ' The organizations come back as one string value from slot zero.
            Return CType(results(0),String)
        End Function
        
        '<remarks/>
        Public Function BeginGetProgramOrganizations(ByVal programLevel As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same arguments as the blocking call, with the callback and state added for
            ' BeginInvoke.
            Return Me.BeginInvoke("GetProgramOrganizations", New Object() {programLevel}, callback, asyncState)
        End Function
        
        '<remarks/>
        Public Function EndGetProgramOrganizations(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Errors are thrown by EndInvoke before this conversion runs.
            Return CType(results(0),String)
        End Function
        
        '<remarks/>
        Public Overloads Sub GetProgramOrganizationsAsync(ByVal programLevel As String)
            ' Shorthand for the overload below with no state object.
            Me.GetProgramOrganizationsAsync(programLevel, Nothing)
        End Sub
        
        '<remarks/>
        Public Overloads Sub GetProgramOrganizationsAsync(ByVal programLevel As String, ByVal userState As Object)
            ' Creates this operation's completion delegate on first use.
            If (Me.GetProgramOrganizationsOperationCompleted Is Nothing) Then
                Me.GetProgramOrganizationsOperationCompleted = AddressOf Me.OnGetProgramOrganizationsOperationCompleted
            End If
            ' Results are posted back to the caller's context when the call completes.
            Me.InvokeAsync("GetProgramOrganizations", New Object() {programLevel}, Me.GetProgramOrganizationsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetProgramOrganizationsOperationCompleted(ByVal arg As Object)
            ' Guards against building args when GetProgramOrganizationsCompleted has no handlers.
            If (Not (Me.GetProgramOrganizationsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Typed args let the handler read the organizations string without casting.
                RaiseEvent GetProgramOrganizationsCompleted(Me, New GetProgramOrganizationsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Locations are requested per programId, which is sent as a string.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetAgencyProgramLocations", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAgencyProgramLocations(ByVal programId As String) As String
            ' Blocks for the round trip. The element name programId comes from the parameter name.
            Dim results() As Object = Me.Invoke("GetAgencyProgramLocations", New Object() {programId})
            ' Slot zero carries the locations as a single string.
            Return CType(results(0),String)
        End Function
        
        '<remarks/>
        Public Function BeginGetAgencyProgramLocations(ByVal programId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the request and returns at once. Collect the answer with
            ' EndGetAgencyProgramLocations.
            Return Me.BeginInvoke("GetAgencyProgramLocations", New Object() {programId}, callback, asyncState)
        End Function
        
        '<remarks/>
        Public Function EndGetAgencyProgramLocations(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Converts the reply only after EndInvoke has rethrown any failure.
            Return CType(results(0),String)
        End Function
        
        '<remarks/>
        Public Overloads Sub GetAgencyProgramLocationsAsync(ByVal programId As String)
            ' Passes Nothing as userState, so concurrent calls made this way cannot be told apart
            ' in the handler.
            Me.GetAgencyProgramLocationsAsync(programId, Nothing)
        End Sub
        
        '<remarks/>
        Public Overloads Sub GetAgencyProgramLocationsAsync(ByVal programId As String, ByVal userState As Object)
            ' The delegate field for this operation is filled on first use, pointing at
            ' OnGetAgencyProgramLocationsOperationCompleted.
            If (Me.GetAgencyProgramLocationsOperationCompleted Is Nothing) Then
                Me.GetAgencyProgramLocationsOperationCompleted = AddressOf Me.OnGetAgencyProgramLocationsOperationCompleted
            End If
            ' Starts the non-blocking call. Its completion is routed through the stored delegate
            ' on the captured synchronization context.
            Me.InvokeAsync("GetAgencyProgramLocations", New Object() {programId}, Me.GetAgencyProgramLocationsOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
