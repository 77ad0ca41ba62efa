' A client-side SOAP proxy for nutrition-assessment and certification operations on a remote
' participant service: each operation sends its arguments in a fixed order and returns a single
' string reply. Most operations come in four forms, and every form goes through the base
' SoapHttpClientProtocol. The blocking call uses Invoke, the Begin/End pair uses BeginInvoke and
' EndInvoke, and the event-based Async overload uses InvokeAsync and ends in a private handler
' that raises the matching Completed event. The base class finds the SOAP action, namespaces and
' attributes through the method-name string passed in, so that string must match the attributed
' synchronous method. The Async overloads keep one completion callback field per operation, which
' is filled on first use and then reused.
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
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetPreviousNutritionAssess"& _ 
            "mentAnswers", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetPreviousNutritionAssessmentAnswers(ByVal pHouseholdID As String, ByVal pStateWicID As String, ByVal pContactDate As Date, ByVal pInterviewTextID As Integer) As String
            ' Invoke finds this method by its name string and serializes the four arguments as
            ' wrapped request elements in this exact order. It then blocks until the reply arrives
            ' and returns the reply's values, with element 0 holding the operation's return value.
            ' A SOAP fault from the service surfaces here as an exception, not as a returned
            ' string.
            Dim results() As Object = Me.Invoke("GetPreviousNutritionAssessmentAnswers", New Object() {pHouseholdID, pStateWicID, pContactDate, pInterviewTextID})
            ' The base class has already deserialized the return element as a string, so this cast
            ' only retypes the object for the caller.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetPreviousNutritionAssessmentAnswers(ByVal pHouseholdID As String, ByVal pStateWicID As String, ByVal pContactDate As Date, ByVal pInterviewTextID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same request without blocking. The callback runs when the reply arrives,
            ' and asyncState comes back on the IAsyncResult so the caller can pair the reply with
            ' its request. The name string must stay identical to the synchronous method's,
            ' because the base class uses it to find the attributes and SOAP action.
            Return Me.BeginInvoke("GetPreviousNutritionAssessmentAnswers", New Object() {pHouseholdID, pStateWicID, pContactDate, pInterviewTextID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetPreviousNutritionAssessmentAnswers(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits if the call has not finished and rethrows any failure from the
            ' request. It must therefore be given the IAsyncResult that the matching Begin call
            ' returned, and errors appear here rather than in the callback.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetPreviousNutritionAssessmentAnswersAsync(ByVal pHouseholdID As String, ByVal pStateWicID As String, ByVal pContactDate As Date, ByVal pInterviewTextID As Integer)
            ' Passing Nothing as userState makes the Completed event's UserState Nothing, so a
            ' handler cannot tell two overlapping calls of this operation apart.
            Me.GetPreviousNutritionAssessmentAnswersAsync(pHouseholdID, pStateWicID, pContactDate, pInterviewTextID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetPreviousNutritionAssessmentAnswersAsync(ByVal pHouseholdID As String, ByVal pStateWicID As String, ByVal pContactDate As Date, ByVal pInterviewTextID As Integer, ByVal userState As Object)
            ' The completion delegate is created only on the first Async call and kept in the
            ' field, so later calls reuse the same delegate instead of allocating a new one each
            ' time.
            If (Me.GetPreviousNutritionAssessmentAnswersOperationCompleted Is Nothing) Then
                Me.GetPreviousNutritionAssessmentAnswersOperationCompleted = AddressOf Me.OnGetPreviousNutritionAssessmentAnswersOperationCompleted
            End If
            ' InvokeAsync returns at once. When the reply, a fault or a cancellation arrives, the
            ' base class posts the callback to the synchronization context that was current when
            ' the call was made, so the Completed event fires there, for example on the UI thread
            ' of a forms client.
            Me.InvokeAsync("GetPreviousNutritionAssessmentAnswers", New Object() {pHouseholdID, pStateWicID, pContactDate, pInterviewTextID}, Me.GetPreviousNutritionAssessmentAnswersOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Takes the InvokeCompletedEventArgs handed over by the base class and republishes them as
        ''' the typed Completed event. The results array, error, cancellation flag and caller's
        ''' userState are passed through unchanged.
        ''' </summary>
        Private Sub OnGetPreviousNutritionAssessmentAnswersOperationCompleted(ByVal arg As Object)
            ' The event's hidden backing field is Nothing while no handler is subscribed. In that
            ' case the outcome, including any error, is silently dropped and no event args are
            ' built.
            If (Not (Me.GetPreviousNutritionAssessmentAnswersCompletedEvent) Is Nothing) Then
                ' The base class always passes InvokeCompletedEventArgs through the Object-typed
                ' callback parameter, so this cast recovers the Results, Error, Cancelled and
                ' UserState members.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetPreviousNutritionAssessmentAnswersCompleted(Me, New GetPreviousNutritionAssessmentAnswersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveNutritionAssessmentConta"& _ 
            "ct", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveNutritionAssessmentContact(ByVal pNutritionAssessmentPackageXml As String, ByVal pModifyUserID As String) As String
            ' The package XML travels as an ordinary string element, so it is escaped inside the
            ' SOAP body rather than embedded as XML nodes. The service receives exactly the text
            ' passed in, with the modifying user ID as the second element.
            Dim results() As Object = Me.Invoke("SaveNutritionAssessmentContact", New Object() {pNutritionAssessmentPackageXml, pModifyUserID})
            ' Element 0 of the results array is the service's string reply to the save.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveNutritionAssessmentContact(ByVal pNutritionAssessmentPackageXml As String, ByVal pModifyUserID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The argument array must keep the same order as the synchronous call, package XML
            ' first and user ID second, because the elements are matched to the method's
            ' parameters by position.
            Return Me.BeginInvoke("SaveNutritionAssessmentContact", New Object() {pNutritionAssessmentPackageXml, pModifyUserID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveNutritionAssessmentContact(ByVal asyncResult As System.IAsyncResult) As String
            ' Any fault raised while saving is rethrown here, so a caller using the Begin/End pair
            ' sees save failures only when it calls this method.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveNutritionAssessmentContactAsync(ByVal pNutritionAssessmentPackageXml As String, ByVal pModifyUserID As String)
            ' Forwards with a Nothing userState. This suits a caller that never has more than one
            ' save of this kind pending at a time.
            Me.SaveNutritionAssessmentContactAsync(pNutritionAssessmentPackageXml, pModifyUserID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveNutritionAssessmentContactAsync(ByVal pNutritionAssessmentPackageXml As String, ByVal pModifyUserID As String, ByVal userState As Object)
            ' The callback field is assigned lazily on first use, in the same way as the other
            ' Async overloads.
            If (Me.SaveNutritionAssessmentContactOperationCompleted Is Nothing) Then
                Me.SaveNutritionAssessmentContactOperationCompleted = AddressOf Me.OnSaveNutritionAssessmentContactOperationCompleted
            End If
            ' If the user state passed here is later given to the base class's CancelAsync, the
            ' pending save is cancelled, and the Completed event then reports Cancelled as true.
            Me.InvokeAsync("SaveNutritionAssessmentContact", New Object() {pNutritionAssessmentPackageXml, pModifyUserID}, Me.SaveNutritionAssessmentContactOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the base-class completion into the typed save-completed event. Nothing is
        ''' raised when no handler is attached.
        ''' </summary>
        Private Sub OnSaveNutritionAssessmentContactOperationCompleted(ByVal arg As Object)
            ' Without a subscriber, a failed asynchronous save goes unnoticed, because the error
            ' is carried only inside the event args.
            If (Not (Me.SaveNutritionAssessmentContactCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveNutritionAssessmentContactCompleted(Me, New SaveNutritionAssessmentContactCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetNutritionAssessmentContact"& _ 
            "s", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetNutritionAssessmentContacts(ByVal pStateWicID As String, ByVal pCertStartDate As Date, ByVal pContactDate As Date) As String
            ' The two Date arguments are serialized as xs:dateTime values, so any time-of-day part
            ' on pCertStartDate or pContactDate is sent along with the date.
            Dim results() As Object = Me.Invoke("GetNutritionAssessmentContacts", New Object() {pStateWicID, pCertStartDate, pContactDate})
            ' The reply comes back as a single string, which the caller parses or uses as it is.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetNutritionAssessmentContacts(ByVal pStateWicID As String, ByVal pCertStartDate As Date, ByVal pContactDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin form sends the same three elements in the same order, state WIC ID,
            ' certification start date and contact date.
            Return Me.BeginInvoke("GetNutritionAssessmentContacts", New Object() {pStateWicID, pCertStartDate, pContactDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetNutritionAssessmentContacts(ByVal asyncResult As System.IAsyncResult) As String
            ' The completed call's results array holds the returned string at index 0, as in the
            ' synchronous path.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetNutritionAssessmentContactsAsync(ByVal pStateWicID As String, ByVal pCertStartDate As Date, ByVal pContactDate As Date)
            ' Convenience overload for callers that do not need to tell replies apart.
            Me.GetNutritionAssessmentContactsAsync(pStateWicID, pCertStartDate, pContactDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetNutritionAssessmentContactsAsync(ByVal pStateWicID As String, ByVal pCertStartDate As Date, ByVal pContactDate As Date, ByVal userState As Object)
            ' The completion delegate is shared by every Async call of this operation after it is
            ' first created.
            If (Me.GetNutritionAssessmentContactsOperationCompleted Is Nothing) Then
                Me.GetNutritionAssessmentContactsOperationCompleted = AddressOf Me.OnGetNutritionAssessmentContactsOperationCompleted
            End If
            ' Event-based variant of the contacts request. The outcome arrives through the
            ' GetNutritionAssessmentContactsCompleted event instead of a return value.
            Me.InvokeAsync("GetNutritionAssessmentContacts", New Object() {pStateWicID, pCertStartDate, pContactDate}, Me.GetNutritionAssessmentContactsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises the contacts-completed event only when a handler is subscribed.
        ''' </summary>
        Private Sub OnGetNutritionAssessmentContactsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetNutritionAssessmentContactsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetNutritionAssessmentContactsCompleted(Me, New GetNutritionAssessmentContactsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetNutritionAssessmentExists",  _
         RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices",  _
         Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetNutritionAssessmentExists(ByVal pStateWicID As String, ByVal pCertStartDate As Date, ByVal pContactDate As Date) As String
            ' The answer to the existence check is returned as a String, not a Boolean, so callers
            ' compare or parse the text themselves.
            Dim results() As Object = Me.Invoke("GetNutritionAssessmentExists", New Object() {pStateWicID, pCertStartDate, pContactDate})
            ' The returned text is passed through as it is, with no conversion to a flag.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetNutritionAssessmentExists(ByVal pStateWicID As String, ByVal pCertStartDate As Date, ByVal pContactDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same three-argument order as the other certification-period lookups in this
            ' class.
            Return Me.BeginInvoke("GetNutritionAssessmentExists", New Object() {pStateWicID, pCertStartDate, pContactDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetNutritionAssessmentExists(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the existence check finishes if it is still running, then returns its
            ' string or rethrows its failure.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetNutritionAssessmentExistsAsync(ByVal pStateWicID As String, ByVal pCertStartDate As Date, ByVal pContactDate As Date)
            ' Supplies Nothing as the user state for callers that start only one existence check
            ' at a time.
            Me.GetNutritionAssessmentExistsAsync(pStateWicID, pCertStartDate, pContactDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetNutritionAssessmentExistsAsync(ByVal pStateWicID As String, ByVal pCertStartDate As Date, ByVal pContactDate As Date, ByVal userState As Object)
            ' Lazily wires the completion callback, as the other Async overloads do.
            If (Me.GetNutritionAssessmentExistsOperationCompleted Is Nothing) Then
                Me.GetNutritionAssessmentExistsOperationCompleted = AddressOf Me.OnGetNutritionAssessmentExistsOperationCompleted
            End If
            ' The completion is delivered through the GetNutritionAssessmentExistsCompleted event
            ' on the caller's synchronization context.
            Me.InvokeAsync("GetNutritionAssessmentExists", New Object() {pStateWicID, pCertStartDate, pContactDate}, Me.GetNutritionAssessmentExistsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Wraps the base-class results in GetNutritionAssessmentExistsCompletedEventArgs and
        ''' raises the event.
        ''' </summary>
        Private Sub OnGetNutritionAssessmentExistsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetNutritionAssessmentExistsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetNutritionAssessmentExistsCompleted(Me, New GetNutritionAssessmentExistsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetNutritionAssessmentHasRiskF"& _ 
            "actors", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetNutritionAssessmentHasRiskFactors(ByVal pStateWicID As String, ByVal pCertStartDate As Date, ByVal pContactDate As Date) As String
            ' Like the existence check, the risk-factor answer comes back as a string, which the
            ' caller must interpret.
            Dim results() As Object = Me.Invoke("GetNutritionAssessmentHasRiskFactors", New Object() {pStateWicID, pCertStartDate, pContactDate})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetNutritionAssessmentHasRiskFactors(ByVal pStateWicID As String, ByVal pCertStartDate As Date, ByVal pContactDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the risk-factor query without waiting. The reply is collected later through
            ' EndGetNutritionAssessmentHasRiskFactors.
            Return Me.BeginInvoke("GetNutritionAssessmentHasRiskFactors", New Object() {pStateWicID, pCertStartDate, pContactDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetNutritionAssessmentHasRiskFactors(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any SOAP fault from the risk-factor query at this point instead of in the
            ' callback.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetNutritionAssessmentHasRiskFactorsAsync(ByVal pStateWicID As String, ByVal pCertStartDate As Date, ByVal pContactDate As Date)
            ' Forwards with a Nothing user state.
            Me.GetNutritionAssessmentHasRiskFactorsAsync(pStateWicID, pCertStartDate, pContactDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetNutritionAssessmentHasRiskFactorsAsync(ByVal pStateWicID As String, ByVal pCertStartDate As Date, ByVal pContactDate As Date, ByVal userState As Object)
            ' Creates the completion delegate once and keeps it for reuse.
            If (Me.GetNutritionAssessmentHasRiskFactorsOperationCompleted Is Nothing) Then
                Me.GetNutritionAssessmentHasRiskFactorsOperationCompleted = AddressOf Me.OnGetNutritionAssessmentHasRiskFactorsOperationCompleted
            End If
            ' Sends the three arguments in the same order as the synchronous call, and the reply
            ' arrives through the Completed event.
            Me.InvokeAsync("GetNutritionAssessmentHasRiskFactors", New Object() {pStateWicID, pCertStartDate, pContactDate}, Me.GetNutritionAssessmentHasRiskFactorsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Builds the typed risk-factor event args from the base results and raises the event only
        ''' if someone listens.
        ''' </summary>
        Private Sub OnGetNutritionAssessmentHasRiskFactorsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetNutritionAssessmentHasRiskFactorsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetNutritionAssessmentHasRiskFactorsCompleted(Me, New GetNutritionAssessmentHasRiskFactorsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetNutritionAssessmentQuickVi"& _ 
            "ew", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetNutritionAssessmentQuickView(ByVal pStateWicID As String, ByVal pCertStartDate As Date, ByVal pContactDate As Date) As String
            ' Returns the quick-view data as one string built by the service, for the given state
            ' WIC ID and certification period.
            Dim results() As Object = Me.Invoke("GetNutritionAssessmentQuickView", New Object() {pStateWicID, pCertStartDate, pContactDate})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetNutritionAssessmentQuickView(ByVal pStateWicID As String, ByVal pCertStartDate As Date, ByVal pContactDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Asynchronous start of the quick-view request, using the same argument order as the
            ' synchronous call.
            Return Me.BeginInvoke("GetNutritionAssessmentQuickView", New Object() {pStateWicID, pCertStartDate, pContactDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetNutritionAssessmentQuickView(ByVal asyncResult As System.IAsyncResult) As String
            ' Completes the quick-view call and returns element 0 of its results.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetNutritionAssessmentQuickViewAsync(ByVal pStateWicID As String, ByVal pCertStartDate As Date, ByVal pContactDate As Date)
            ' Forwards with a Nothing user state for a single pending request.
            Me.GetNutritionAssessmentQuickViewAsync(pStateWicID, pCertStartDate, pContactDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetNutritionAssessmentQuickViewAsync(ByVal pStateWicID As String, ByVal pCertStartDate As Date, ByVal pContactDate As Date, ByVal userState As Object)
            ' Lazily creates the shared completion delegate.
            If (Me.GetNutritionAssessmentQuickViewOperationCompleted Is Nothing) Then
                Me.GetNutritionAssessmentQuickViewOperationCompleted = AddressOf Me.OnGetNutritionAssessmentQuickViewOperationCompleted
            End If
            ' Queues the quick-view request and returns immediately.
            Me.InvokeAsync("GetNutritionAssessmentQuickView", New Object() {pStateWicID, pCertStartDate, pContactDate}, Me.GetNutritionAssessmentQuickViewOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Relays the quick-view outcome as a typed event, dropping it when there are no
        ''' subscribers.
        ''' </summary>
        Private Sub OnGetNutritionAssessmentQuickViewOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetNutritionAssessmentQuickViewCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetNutritionAssessmentQuickViewCompleted(Me, New GetNutritionAssessmentQuickViewCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/CheckForDuplicateNutritionAsse"& _ 
            "ssmentContact", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function CheckForDuplicateNutritionAssessmentContact(ByVal pStateWicID As String, ByVal pContactDate As Date, ByVal pNutritionAssessmentContactID As Integer) As String
            ' The argument order here differs from the lookups above. The contact date comes
            ' second and the contact ID third, with no certification start date, so a changed
            ' array order would send the values into the wrong elements.
            Dim results() As Object = Me.Invoke("CheckForDuplicateNutritionAssessmentContact", New Object() {pStateWicID, pContactDate, pNutritionAssessmentContactID})
            ' The duplicate-check answer is returned as a string, not a Boolean.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginCheckForDuplicateNutritionAssessmentContact(ByVal pStateWicID As String, ByVal pContactDate As Date, ByVal pNutritionAssessmentContactID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the same three elements as the synchronous check, in the same order.
            Return Me.BeginInvoke("CheckForDuplicateNutritionAssessmentContact", New Object() {pStateWicID, pContactDate, pNutritionAssessmentContactID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndCheckForDuplicateNutritionAssessmentContact(ByVal asyncResult As System.IAsyncResult) As String
            ' Finishes the duplicate check and rethrows any fault it raised.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CheckForDuplicateNutritionAssessmentContactAsync(ByVal pStateWicID As String, ByVal pContactDate As Date, ByVal pNutritionAssessmentContactID As Integer)
            ' Forwards with a Nothing user state.
            Me.CheckForDuplicateNutritionAssessmentContactAsync(pStateWicID, pContactDate, pNutritionAssessmentContactID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CheckForDuplicateNutritionAssessmentContactAsync(ByVal pStateWicID As String, ByVal pContactDate As Date, ByVal pNutritionAssessmentContactID As Integer, ByVal userState As Object)
            ' Assigns the completion delegate once, on first use.
            If (Me.CheckForDuplicateNutritionAssessmentContactOperationCompleted Is Nothing) Then
                Me.CheckForDuplicateNutritionAssessmentContactOperationCompleted = AddressOf Me.OnCheckForDuplicateNutritionAssessmentContactOperationCompleted
            End If
            ' The duplicate-check reply is delivered through
            ' CheckForDuplicateNutritionAssessmentContactCompleted.
            Me.InvokeAsync("CheckForDuplicateNutritionAssessmentContact", New Object() {pStateWicID, pContactDate, pNutritionAssessmentContactID}, Me.CheckForDuplicateNutritionAssessmentContactOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Publishes the duplicate-check outcome as a typed event when a handler is present.
        ''' </summary>
        Private Sub OnCheckForDuplicateNutritionAssessmentContactOperationCompleted(ByVal arg As Object)
            If (Not (Me.CheckForDuplicateNutritionAssessmentContactCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CheckForDuplicateNutritionAssessmentContactCompleted(Me, New CheckForDuplicateNutritionAssessmentContactCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/CheckInterviewAgencyRecordInU"& _ 
            "se", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function CheckInterviewAgencyRecordInUse(ByVal pAgencyID As String, ByVal pWicStatus As String, ByVal pAgeCategoryID As String, ByVal pAmountBreastfeeding As String, ByVal pQuestionID As Integer, ByVal pAnswerID As Integer) As String
            ' Sends six positional elements. The four identifying values go as strings, including
            ' pAmountBreastfeeding, and the question and answer IDs go as integers.
            Dim results() As Object = Me.Invoke("CheckInterviewAgencyRecordInUse", New Object() {pAgencyID, pWicStatus, pAgeCategoryID, pAmountBreastfeeding, pQuestionID, pAnswerID})
            ' The reply on whether the interview record is in use comes back as text, which the
            ' caller must interpret.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginCheckInterviewAgencyRecordInUse(ByVal pAgencyID As String, ByVal pWicStatus As String, ByVal pAgeCategoryID As String, ByVal pAmountBreastfeeding As String, ByVal pQuestionID As Integer, ByVal pAnswerID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin form must pass the six values in exactly this order, because elements are
            ' bound to parameters by position.
            Return Me.BeginInvoke("CheckInterviewAgencyRecordInUse", New Object() {pAgencyID, pWicStatus, pAgeCategoryID, pAmountBreastfeeding, pQuestionID, pAnswerID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndCheckInterviewAgencyRecordInUse(ByVal asyncResult As System.IAsyncResult) As String
            ' Completes the in-use check and rethrows any fault.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CheckInterviewAgencyRecordInUseAsync(ByVal pAgencyID As String, ByVal pWicStatus As String, ByVal pAgeCategoryID As String, ByVal pAmountBreastfeeding As String, ByVal pQuestionID As Integer, ByVal pAnswerID As Integer)
            ' Forwards all six values with a Nothing user state.
            Me.CheckInterviewAgencyRecordInUseAsync(pAgencyID, pWicStatus, pAgeCategoryID, pAmountBreastfeeding, pQuestionID, pAnswerID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CheckInterviewAgencyRecordInUseAsync(ByVal pAgencyID As String, ByVal pWicStatus As String, ByVal pAgeCategoryID As String, ByVal pAmountBreastfeeding As String, ByVal pQuestionID As Integer, ByVal pAnswerID As Integer, ByVal userState As Object)
            ' Lazily assigns the completion delegate for the in-use check.
            If (Me.CheckInterviewAgencyRecordInUseOperationCompleted Is Nothing) Then
                Me.CheckInterviewAgencyRecordInUseOperationCompleted = AddressOf Me.OnCheckInterviewAgencyRecordInUseOperationCompleted
            End If
            ' Queues the six-argument request. The result arrives through
            ' CheckInterviewAgencyRecordInUseCompleted.
            Me.InvokeAsync("CheckInterviewAgencyRecordInUse", New Object() {pAgencyID, pWicStatus, pAgeCategoryID, pAmountBreastfeeding, pQuestionID, pAnswerID}, Me.CheckInterviewAgencyRecordInUseOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises the typed in-use completion event only when a handler is attached.
        ''' </summary>
        Private Sub OnCheckInterviewAgencyRecordInUseOperationCompleted(ByVal arg As Object)
            If (Not (Me.CheckInterviewAgencyRecordInUseCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CheckInterviewAgencyRecordInUseCompleted(Me, New CheckInterviewAgencyRecordInUseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/CreateCertStepsInCertHistory",  _
         RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices",  _
         Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function CreateCertStepsInCertHistory(ByVal CertID As Integer, ByVal CertType As String, ByVal EBTEnabled As Boolean, ByVal UserID As String, ByVal Timestamp As String, ByVal MachineID As String) As String
            ' Sends CertID and EBTEnabled as typed integer and Boolean elements. Timestamp is sent
            ' as a plain string, so the service receives whatever text format the caller supplies.
            Dim results() As Object = Me.Invoke("CreateCertStepsInCertHistory", New Object() {CertID, CertType, EBTEnabled, UserID, Timestamp, MachineID})
            ' Returns the service's string reply to the certification-history request.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginCreateCertStepsInCertHistory(ByVal CertID As Integer, ByVal CertType As String, ByVal EBTEnabled As Boolean, ByVal UserID As String, ByVal Timestamp As String, ByVal MachineID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the certification-history request without blocking, using the same
            ' six-element order as the synchronous call. The callback and asyncState are handed to
            ' the base class for when the reply arrives.
            Return Me.BeginInvoke("CreateCertStepsInCertHistory", New Object() {CertID, CertType, EBTEnabled, UserID, Timestamp, MachineID}, callback, asyncState)
        End Function
        
    End Class
    
End Namespace
