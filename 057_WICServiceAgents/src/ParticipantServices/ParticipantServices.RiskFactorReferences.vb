' Wraps remote SOAP operations of the participant service as client-side calls that send and
' return plain strings: reading risk factor references, age categories, fixed location list items
' and health facilities, and saving or deleting several of those records. Most operations can be
' called in three ways, and all three reach the same base-class machinery: a blocking method that
' calls Invoke, a Begin/End pair over BeginInvoke and EndInvoke, and an event-based XxxAsync pair
' that calls InvokeAsync and later raises XxxCompleted through a private OnXxxOperationCompleted
' callback. The only state involved is one lazily cached completion delegate per operation, plus
' each event's handler list. Each operation-name string passed to the base class must match a
' method on this class that carries SoapDocumentMethodAttribute, because the base class builds the
' message from that method's metadata.
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.ComponentModel


Namespace ParticipantServices
    
    Partial Public Class ParticipantServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion callback that InvokeAsync calls for the SaveInitialContact operation once the
        ''' response is in. It runs through the synchronization context that was current when the
        ''' asynchronous call started, such as a UI thread, and turns the base class's generic
        ''' outcome into the operation's own event.
        ''' </summary>
        Private Sub OnSaveInitialContactOperationCompleted(ByVal arg As Object)
            ' Is binds tighter than Not, so this tests that the hidden field VB keeps for the
            ' event is not Nothing. With no subscribers, nothing is allocated and the outcome is
            ' dropped, including any error.
            If (Not (Me.SaveInitialContactCompletedEvent) Is Nothing) Then
                ' InvokeAsync reports its outcome as an InvokeCompletedEventArgs. When the call
                ' succeeded, its Results array holds the return value at index 0.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed on unchanged. A handler can
                ' therefore tell concurrent calls apart by the userState it supplied, and must
                ' check Error and Cancelled before it reads the result.
                RaiseEvent SaveInitialContactCompleted(Me, New SaveInitialContactCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Document/literal, wrapped style: the request body is one element named after the
        ''' operation, in the request namespace, and the first attribute argument becomes the
        ''' SOAPAction header. The second attribute attaches CompressionSoapExtensionAttribute to
        ''' this method's request and response processing.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetAllRiskFactorReferences", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetAllRiskFactorReferences() As String
            ' New Object(-1) {} is a zero-length array, because an upper bound of -1 means no
            ' elements. It matches the empty parameter list, so the wrapper element goes out with
            ' no children. Invoke blocks until the reply arrives, throws SoapException on a server
            ' fault and throws WebException on a transport failure.
            Dim results() As Object = Me.Invoke("GetAllRiskFactorReferences", New Object(-1) {})
            ' Invoke returns the return value at index 0, followed by any out parameters; this
            ' operation has none. If the response carries no value, index 0 is Nothing, and CType
            ' returns Nothing instead of throwing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the same request without blocking. The returned IAsyncResult must later be passed
        ''' to EndGetAllRiskFactorReferences. The optional callback runs on a background thread, not
        ''' through the caller's synchronization context.
        ''' </summary>
        Public Function BeginGetAllRiskFactorReferences(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAllRiskFactorReferences", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Takes the IAsyncResult from BeginGetAllRiskFactorReferences and blocks until that call
        ''' finishes. Any fault or transport error from the request is rethrown here, not in Begin.
        ''' </summary>
        Public Function EndGetAllRiskFactorReferences(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Unpacks the result exactly as the blocking version does, so both paths give the same
            ' string for the same response.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState. Handlers then see Nothing in UserState and cannot tell
        ''' overlapping calls of this operation apart.
        ''' </summary>
        Public Overloads Sub GetAllRiskFactorReferencesAsync()
            Me.GetAllRiskFactorReferencesAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetAllRiskFactorReferencesAsync(ByVal userState As Object)
            ' The completion delegate is created on first use and kept in a field, so later calls
            ' reuse the same instance. The target method never changes, so caching saves an
            ' allocation per call and does not alter behavior.
            If (Me.GetAllRiskFactorReferencesOperationCompleted Is Nothing) Then
                Me.GetAllRiskFactorReferencesOperationCompleted = AddressOf Me.OnGetAllRiskFactorReferencesOperationCompleted
            End If
            ' Returns at once. When the reply arrives, the base class posts the cached delegate
            ' with an InvokeCompletedEventArgs, which leads to
            ' OnGetAllRiskFactorReferencesOperationCompleted and then to the
            ' GetAllRiskFactorReferencesCompleted event.
            Me.InvokeAsync("GetAllRiskFactorReferences", New Object(-1) {}, Me.GetAllRiskFactorReferencesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Bridge from the base class's callback to the public completion event; it is reached only
        ''' through calls started by GetAllRiskFactorReferencesAsync.
        ''' </summary>
        Private Sub OnGetAllRiskFactorReferencesOperationCompleted(ByVal arg As Object)
            ' Skips all work when no handler is attached, so a call started without a subscriber
            ' finishes silently even if it failed.
            If (Not (Me.GetAllRiskFactorReferencesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event args take the raw Results array; reading index 0 as the returned
                ' string happens in GetAllRiskFactorReferencesCompletedEventArgs.
                RaiseEvent GetAllRiskFactorReferencesCompleted(Me, New GetAllRiskFactorReferencesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same wire shape as GetAllRiskFactorReferences under a different operation name. Listing
        ''' the extension attribute first here has no effect on behavior.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetAllRiskFactorReferencesActive", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAllRiskFactorReferencesActive() As String
            ' Also sends no parameters. The only client-side difference from
            ' GetAllRiskFactorReferences is the operation name, so whatever sets the two results
            ' apart is decided by the service.
            Dim results() As Object = Me.Invoke("GetAllRiskFactorReferencesActive", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Asynchronous start for GetAllRiskFactorReferencesActive. Pair it only with
        ''' EndGetAllRiskFactorReferencesActive, because the IAsyncResult is tied to this request.
        ''' </summary>
        Public Function BeginGetAllRiskFactorReferencesActive(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAllRiskFactorReferencesActive", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks until the matching Begin call completes and rethrows its error, if any.
        ''' </summary>
        Public Function EndGetAllRiskFactorReferencesActive(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Index 0 holds the returned string, or Nothing if the reply carried no value.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetAllRiskFactorReferencesActiveAsync()
            ' Delegates to the userState overload with Nothing, so every call made through this
            ' overload shares the same empty state token.
            Me.GetAllRiskFactorReferencesActiveAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetAllRiskFactorReferencesActiveAsync(ByVal userState As Object)
            ' Lazy initialisation of the cached callback; if the field were cleared elsewhere, the
            ' next call would simply create it again.
            If (Me.GetAllRiskFactorReferencesActiveOperationCompleted Is Nothing) Then
                Me.GetAllRiskFactorReferencesActiveOperationCompleted = AddressOf Me.OnGetAllRiskFactorReferencesActiveOperationCompleted
            End If
            ' Starts the request and returns without waiting. Completion arrives later through
            ' OnGetAllRiskFactorReferencesActiveOperationCompleted.
            Me.InvokeAsync("GetAllRiskFactorReferencesActive", New Object(-1) {}, Me.GetAllRiskFactorReferencesActiveOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAllRiskFactorReferencesActiveOperationCompleted(ByVal arg As Object)
            ' No handler means nothing is raised, and the response is discarded.
            If (Not (Me.GetAllRiskFactorReferencesActiveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Copies the base class's outcome into operation-specific event args and raises
                ' the event on the context captured when the call began.
                RaiseEvent GetAllRiskFactorReferencesActiveCompleted(Me, New GetAllRiskFactorReferencesActiveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Deletion request: the service receives a single string argument and returns a string
        ''' whose meaning this class does not interpret.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/DeleteRiskFactorReference", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteRiskFactorReference(ByVal riskFactorReference As String) As String
            ' The argument is wrapped in a one-element array. In wrapped style it is serialised as
            ' a child element named riskFactorReference, so renaming this parameter changes the
            ' XML the service receives.
            Dim results() As Object = Me.Invoke("DeleteRiskFactorReference", New Object() {riskFactorReference})
            ' The reply string is returned as is; no success or failure is derived from it here,
            ' and a server fault surfaces as an exception from Invoke.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Same one-element argument array as the blocking call, so both paths send an identical
        ''' request body.
        ''' </summary>
        Public Function BeginDeleteRiskFactorReference(ByVal riskFactorReference As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DeleteRiskFactorReference", New Object() {riskFactorReference}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must receive the IAsyncResult from BeginDeleteRiskFactorReference. Errors from the
        ''' remote call are thrown here.
        ''' </summary>
        Public Function EndDeleteRiskFactorReference(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Shortcut that passes Nothing as userState, leaving handlers unable to link a completion
        ''' to a particular riskFactorReference.
        ''' </summary>
        Public Overloads Sub DeleteRiskFactorReferenceAsync(ByVal riskFactorReference As String)
            Me.DeleteRiskFactorReferenceAsync(riskFactorReference, Nothing)
        End Sub
        
        ''' <summary>
        ''' Passing the riskFactorReference itself, or another distinct object, as userState lets
        ''' the completion handler tell which deletion finished.
        ''' </summary>
        Public Overloads Sub DeleteRiskFactorReferenceAsync(ByVal riskFactorReference As String, ByVal userState As Object)
            If (Me.DeleteRiskFactorReferenceOperationCompleted Is Nothing) Then
                Me.DeleteRiskFactorReferenceOperationCompleted = AddressOf Me.OnDeleteRiskFactorReferenceOperationCompleted
            End If
            ' The argument array is built at call time, so later changes to the caller's variable
            ' do not affect the request; a String cannot change in place anyway.
            Me.InvokeAsync("DeleteRiskFactorReference", New Object() {riskFactorReference}, Me.DeleteRiskFactorReferenceOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteRiskFactorReferenceOperationCompleted(ByVal arg As Object)
            ' Raises the completion event only when at least one handler is attached.
            If (Not (Me.DeleteRiskFactorReferenceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error, Cancelled and UserState travel with the result, and the handler decides
                ' whether the deletion counts as done.
                RaiseEvent DeleteRiskFactorReferenceCompleted(Me, New DeleteRiskFactorReferenceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Save counterpart of DeleteRiskFactorReference with the same document/literal wrapped
        ''' layout and the same extension attribute.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveRiskFactorReference", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveRiskFactorReference(ByVal riskFactorReference As String) As String
            ' Sends riskFactorReference as the single child element of the SaveRiskFactorReference
            ' wrapper; the return string is whatever the service chooses to send back.
            Dim results() As Object = Me.Invoke("SaveRiskFactorReference", New Object() {riskFactorReference})
            ' Returns index 0 unchanged; an empty reply value gives Nothing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Non-blocking start of the save; the request body is identical to the blocking call's.
        ''' </summary>
        Public Function BeginSaveRiskFactorReference(ByVal riskFactorReference As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveRiskFactorReference", New Object() {riskFactorReference}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes the save started by BeginSaveRiskFactorReference and rethrows any failure from
        ''' it.
        ''' </summary>
        Public Function EndSaveRiskFactorReference(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState.
        ''' </summary>
        Public Overloads Sub SaveRiskFactorReferenceAsync(ByVal riskFactorReference As String)
            Me.SaveRiskFactorReferenceAsync(riskFactorReference, Nothing)
        End Sub
        
        ''' <summary>
        ''' Caches the completion delegate on first use, then starts the save without blocking.
        ''' </summary>
        Public Overloads Sub SaveRiskFactorReferenceAsync(ByVal riskFactorReference As String, ByVal userState As Object)
            If (Me.SaveRiskFactorReferenceOperationCompleted Is Nothing) Then
                Me.SaveRiskFactorReferenceOperationCompleted = AddressOf Me.OnSaveRiskFactorReferenceOperationCompleted
            End If
            ' InvokeAsync looks the operation up by this name, so the string must stay equal to
            ' the method name carrying the SOAP attribute.
            Me.InvokeAsync("SaveRiskFactorReference", New Object() {riskFactorReference}, Me.SaveRiskFactorReferenceOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveRiskFactorReferenceOperationCompleted(ByVal arg As Object)
            ' No subscribers means the outcome of the save is not reported anywhere.
            If (Not (Me.SaveRiskFactorReferenceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the raw outcome in SaveRiskFactorReferenceCompletedEventArgs and raises
                ' the event to the subscribed handlers.
                RaiseEvent SaveRiskFactorReferenceCompleted(Me, New SaveRiskFactorReferenceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Saves an age category described by a single string argument.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveAgeCategory", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveAgeCategory(ByVal ageCategoryXml As String) As String
            ' Although the parameter is named for XML, it travels as a string, so any markup
            ' inside it is escaped as text. For example, a value of <a/> goes over the wire as
            ' &lt;a/&gt; inside the ageCategoryXml element, not as a nested element.
            Dim results() As Object = Me.Invoke("SaveAgeCategory", New Object() {ageCategoryXml})
            ' Returns the service's reply string unchanged.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Asynchronous start of the same save; the ageCategoryXml string is escaped the same way.
        ''' </summary>
        Public Function BeginSaveAgeCategory(ByVal ageCategoryXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveAgeCategory", New Object() {ageCategoryXml}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Ends the call begun by BeginSaveAgeCategory; faults surface here as exceptions.
        ''' </summary>
        Public Function EndSaveAgeCategory(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Overload without userState, which forwards Nothing.
        ''' </summary>
        Public Overloads Sub SaveAgeCategoryAsync(ByVal ageCategoryXml As String)
            Me.SaveAgeCategoryAsync(ageCategoryXml, Nothing)
        End Sub
        
        ''' <summary>
        ''' Cached delegate plus InvokeAsync, as in the other operations, so completion reaches
        ''' SaveAgeCategoryCompleted.
        ''' </summary>
        Public Overloads Sub SaveAgeCategoryAsync(ByVal ageCategoryXml As String, ByVal userState As Object)
            If (Me.SaveAgeCategoryOperationCompleted Is Nothing) Then
                Me.SaveAgeCategoryOperationCompleted = AddressOf Me.OnSaveAgeCategoryOperationCompleted
            End If
            Me.InvokeAsync("SaveAgeCategory", New Object() {ageCategoryXml}, Me.SaveAgeCategoryOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveAgeCategoryOperationCompleted(ByVal arg As Object)
            ' The completion event is raised only if someone listens.
            If (Not (Me.SaveAgeCategoryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the raw result array on; the event args class reads the returned string
                ' from it.
                RaiseEvent SaveAgeCategoryCompleted(Me, New SaveAgeCategoryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Read operation with no arguments, sent as an empty SOAP wrapper.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetAgeCategories", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAgeCategories() As String
            ' A zero-length argument array matches the empty parameter list; passing any element
            ' here would not line up with the method's parameters.
            Dim results() As Object = Me.Invoke("GetAgeCategories", New Object(-1) {})
            ' The whole age-category result comes back as one string, returned as is.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Non-blocking form of GetAgeCategories.
        ''' </summary>
        Public Function BeginGetAgeCategories(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAgeCategories", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks until the Begin call completes and returns index 0 of the result array.
        ''' </summary>
        Public Function EndGetAgeCategories(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetAgeCategoriesAsync()
            Me.GetAgeCategoriesAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Creates the completion delegate once, then issues the call without waiting.
        ''' </summary>
        Public Overloads Sub GetAgeCategoriesAsync(ByVal userState As Object)
            If (Me.GetAgeCategoriesOperationCompleted Is Nothing) Then
                Me.GetAgeCategoriesOperationCompleted = AddressOf Me.OnGetAgeCategoriesOperationCompleted
            End If
            Me.InvokeAsync("GetAgeCategories", New Object(-1) {}, Me.GetAgeCategoriesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAgeCategoriesOperationCompleted(ByVal arg As Object)
            ' Skips raising the event when there are no handlers.
            If (Not (Me.GetAgeCategoriesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the outcome to GetAgeCategoriesCompleted handlers on the context
                ' captured at call time.
                RaiseEvent GetAgeCategoriesCompleted(Me, New GetAgeCategoriesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Deletion that takes the same kind of string argument as SaveAgeCategory, under the
        ''' parameter name ageCategoryXml.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/DeleteAgeCategory", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteAgeCategory(ByVal ageCategoryXml As String) As String
            ' The element name sent is ageCategoryXml, matching the parameter name. Markup in the
            ' value is escaped as text, just as it is for SaveAgeCategory.
            Dim results() As Object = Me.Invoke("DeleteAgeCategory", New Object() {ageCategoryXml})
            ' Reply string returned unchanged.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Asynchronous start of the deletion.
        ''' </summary>
        Public Function BeginDeleteAgeCategory(ByVal ageCategoryXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DeleteAgeCategory", New Object() {ageCategoryXml}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Ends the deletion begun by BeginDeleteAgeCategory and rethrows its error.
        ''' </summary>
        Public Function EndDeleteAgeCategory(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards Nothing as userState.
        ''' </summary>
        Public Overloads Sub DeleteAgeCategoryAsync(ByVal ageCategoryXml As String)
            Me.DeleteAgeCategoryAsync(ageCategoryXml, Nothing)
        End Sub
        
        ''' <summary>
        ''' Caches the completion delegate once, then issues the non-blocking delete.
        ''' </summary>
        Public Overloads Sub DeleteAgeCategoryAsync(ByVal ageCategoryXml As String, ByVal userState As Object)
            If (Me.DeleteAgeCategoryOperationCompleted Is Nothing) Then
                Me.DeleteAgeCategoryOperationCompleted = AddressOf Me.OnDeleteAgeCategoryOperationCompleted
            End If
            Me.InvokeAsync("DeleteAgeCategory", New Object() {ageCategoryXml}, Me.DeleteAgeCategoryOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteAgeCategoryOperationCompleted(ByVal arg As Object)
            ' No handler, no event.
            If (Not (Me.DeleteAgeCategoryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises DeleteAgeCategoryCompleted with the unchanged outcome fields.
                RaiseEvent DeleteAgeCategoryCompleted(Me, New DeleteAgeCategoryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Deletes by a single string argument called stateUseCaption.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/DeleteStateUseCaption", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function DeleteStateUseCaption(ByVal stateUseCaption As String) As String
            ' Sent as the stateUseCaption child element of the DeleteStateUseCaption wrapper.
            Dim results() As Object = Me.Invoke("DeleteStateUseCaption", New Object() {stateUseCaption})
            ' Returns the service's string reply.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Non-blocking form.
        ''' </summary>
        Public Function BeginDeleteStateUseCaption(ByVal stateUseCaption As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DeleteStateUseCaption", New Object() {stateUseCaption}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes the Begin call; faults are thrown here.
        ''' </summary>
        Public Function EndDeleteStateUseCaption(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState.
        ''' </summary>
        Public Overloads Sub DeleteStateUseCaptionAsync(ByVal stateUseCaption As String)
            Me.DeleteStateUseCaptionAsync(stateUseCaption, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazy delegate cache, then InvokeAsync.
        ''' </summary>
        Public Overloads Sub DeleteStateUseCaptionAsync(ByVal stateUseCaption As String, ByVal userState As Object)
            If (Me.DeleteStateUseCaptionOperationCompleted Is Nothing) Then
                Me.DeleteStateUseCaptionOperationCompleted = AddressOf Me.OnDeleteStateUseCaptionOperationCompleted
            End If
            Me.InvokeAsync("DeleteStateUseCaption", New Object() {stateUseCaption}, Me.DeleteStateUseCaptionOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteStateUseCaptionOperationCompleted(ByVal arg As Object)
            ' Event raised only with subscribers.
            If (Not (Me.DeleteStateUseCaptionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards Results, Error, Cancelled and UserState.
                RaiseEvent DeleteStateUseCaptionCompleted(Me, New DeleteStateUseCaptionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Deletes by a single string argument called stateUseCode.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/DeleteStateUseCode", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function DeleteStateUseCode(ByVal stateUseCode As String) As String
            ' Sent as the stateUseCode element; the operation name must match this method's name
            ' for Invoke to find its metadata.
            Dim results() As Object = Me.Invoke("DeleteStateUseCode", New Object() {stateUseCode})
            ' Returns the reply string as is.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Asynchronous start of DeleteStateUseCode.
        ''' </summary>
        Public Function BeginDeleteStateUseCode(ByVal stateUseCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DeleteStateUseCode", New Object() {stateUseCode}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes it and rethrows any fault.
        ''' </summary>
        Public Function EndDeleteStateUseCode(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState.
        ''' </summary>
        Public Overloads Sub DeleteStateUseCodeAsync(ByVal stateUseCode As String)
            Me.DeleteStateUseCodeAsync(stateUseCode, Nothing)
        End Sub
        
        ''' <summary>
        ''' Caches the completion delegate, then starts the request.
        ''' </summary>
        Public Overloads Sub DeleteStateUseCodeAsync(ByVal stateUseCode As String, ByVal userState As Object)
            If (Me.DeleteStateUseCodeOperationCompleted Is Nothing) Then
                Me.DeleteStateUseCodeOperationCompleted = AddressOf Me.OnDeleteStateUseCodeOperationCompleted
            End If
            Me.InvokeAsync("DeleteStateUseCode", New Object() {stateUseCode}, Me.DeleteStateUseCodeOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteStateUseCodeOperationCompleted(ByVal arg As Object)
            ' Raises nothing without handlers.
            If (Not (Me.DeleteStateUseCodeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises DeleteStateUseCodeCompleted with the base class's outcome.
                RaiseEvent DeleteStateUseCodeCompleted(Me, New DeleteStateUseCodeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Parameterless read returning list items as one string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetFixedLocationListItems", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetFixedLocationListItems() As String
            ' Zero-length argument array, since the operation has no parameters.
            Dim results() As Object = Me.Invoke("GetFixedLocationListItems", New Object(-1) {})
            ' Index 0 is the returned string.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Non-blocking form.
        ''' </summary>
        Public Function BeginGetFixedLocationListItems(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetFixedLocationListItems", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes the Begin call.
        ''' </summary>
        Public Function EndGetFixedLocationListItems(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetFixedLocationListItemsAsync()
            Me.GetFixedLocationListItemsAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazy delegate cache, then a call that returns at once.
        ''' </summary>
        Public Overloads Sub GetFixedLocationListItemsAsync(ByVal userState As Object)
            If (Me.GetFixedLocationListItemsOperationCompleted Is Nothing) Then
                Me.GetFixedLocationListItemsOperationCompleted = AddressOf Me.OnGetFixedLocationListItemsOperationCompleted
            End If
            Me.InvokeAsync("GetFixedLocationListItems", New Object(-1) {}, Me.GetFixedLocationListItemsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetFixedLocationListItemsOperationCompleted(ByVal arg As Object)
            ' Only raises the event when handlers exist.
            If (Not (Me.GetFixedLocationListItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the outcome to GetFixedLocationListItemsCompleted.
                RaiseEvent GetFixedLocationListItemsCompleted(Me, New GetFixedLocationListItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Parameterless read of health facilities, returned as one string.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetHealthFacilities", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetHealthFacilities() As String
            ' Empty argument array; the request is just the empty GetHealthFacilities wrapper
            ' element.
            Dim results() As Object = Me.Invoke("GetHealthFacilities", New Object(-1) {})
            ' Returns the result string unchanged.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Non-blocking form.
        ''' </summary>
        Public Function BeginGetHealthFacilities(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetHealthFacilities", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes the Begin call and rethrows errors.
        ''' </summary>
        Public Function EndGetHealthFacilities(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetHealthFacilitiesAsync()
            Me.GetHealthFacilitiesAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Caches the completion delegate, then starts the call.
        ''' </summary>
        Public Overloads Sub GetHealthFacilitiesAsync(ByVal userState As Object)
            If (Me.GetHealthFacilitiesOperationCompleted Is Nothing) Then
                Me.GetHealthFacilitiesOperationCompleted = AddressOf Me.OnGetHealthFacilitiesOperationCompleted
            End If
            Me.InvokeAsync("GetHealthFacilities", New Object(-1) {}, Me.GetHealthFacilitiesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetHealthFacilitiesOperationCompleted(ByVal arg As Object)
            ' Skips raising the event when nobody subscribed.
            If (Not (Me.GetHealthFacilitiesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises GetHealthFacilitiesCompleted with the unchanged outcome.
                RaiseEvent GetHealthFacilitiesCompleted(Me, New GetHealthFacilitiesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Saves a state use code given as one string. Only a blocking entry point exists for this
        ''' operation.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveStateUseCode", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveStateUseCode(ByVal StateUseCodeXml As String) As String
            ' In wrapped style the child element takes the parameter name exactly, here
            ' StateUseCodeXml with a capital S. XML names are case-sensitive, so changing that
            ' casing changes the element the service receives.
            Dim results() As Object = Me.Invoke("SaveStateUseCode", New Object() {StateUseCodeXml})
            ' Returns the service's reply string, or Nothing if the reply carried no value.
            Return CType(results(0),String)
        End Function
        
    End Class
    
End Namespace
