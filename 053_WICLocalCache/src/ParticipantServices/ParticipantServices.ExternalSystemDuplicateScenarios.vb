' Client-side SOAP calls for a group of participant operations on the ParticipantServices web
' service. Each remote operation can be called three ways: a blocking method, a Begin/End pair,
' and an event-based Async method with a private completion handler. All three pass the operation
' name and an object array of arguments to the base SoapHttpClientProtocol. The base class finds
' the SOAP action, namespaces and wrapped literal layout from the attributes on the blocking
' method of that name, so those attributes govern every call style. In the event-based style, the
' Async overload caches a callback delegate in a field for that operation and starts InvokeAsync;
' the handler later casts the completion arguments and raises the matching Completed event. Every
' operation sends only strings and reads back one string from the first slot of the result array.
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
        Public Overloads Sub GetMoreParticipantInfoAsync(ByVal ExternalId As String, ByVal userState As Object)
            ' The callback field is filled on first use and then reused, so repeated calls share
            ' one delegate. InvokeAsync needs this delegate to route the completion back to
            ' OnGetMoreParticipantInfoOperationCompleted.
            If (Me.GetMoreParticipantInfoOperationCompleted Is Nothing) Then
                Me.GetMoreParticipantInfoOperationCompleted = AddressOf Me.OnGetMoreParticipantInfoOperationCompleted
            End If
            ' The one-element array maps by position to the single wrapped parameter. userState
            ' comes back unchanged in the completion arguments, and CancelAsync uses it as the
            ' token to stop this particular call.
            Me.InvokeAsync("GetMoreParticipantInfo", New Object() {ExternalId}, Me.GetMoreParticipantInfoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' InvokeAsync calls this handler when the call finishes, through the synchronization
        ''' context captured when the call started. In a UI application, handlers therefore run on
        ''' the thread that started the call.
        ''' </summary>
        Private Sub OnGetMoreParticipantInfoOperationCompleted(ByVal arg As Object)
            ' GetMoreParticipantInfoCompletedEvent is the hidden backing delegate of the
            ' GetMoreParticipantInfoCompleted event. When nobody has subscribed it is Nothing, and
            ' the outcome is dropped without building event arguments, including any error or
            ' cancellation.
            If (Not (Me.GetMoreParticipantInfoCompletedEvent) Is Nothing) Then
                ' Only InvokeAsync calls this handler, and it passes an InvokeCompletedEventArgs,
                ' so this cast holds for calls started by GetMoreParticipantInfoAsync.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed on unchanged. A server fault
                ' or transport failure arrives in Error instead of being thrown, and Results then
                ' holds nothing usable, so handlers should check Error and Cancelled first.
                RaiseEvent GetMoreParticipantInfoCompleted(Me, New GetMoreParticipantInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/DetermineSDUP", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function DetermineSDUP(ByVal ExternalId As String) As String
            ' Blocks until the response arrives; a SOAP fault surfaces as a SoapException and a
            ' network failure as a WebException. With the Wrapped style, ExternalId is written as
            ' a child element of a DetermineSDUP wrapper in the request namespace.
            Dim results() As Object = Me.Invoke("DetermineSDUP", New Object() {ExternalId})
            ' Invoke returns the return value followed by any ByRef values; since none are
            ' declared, slot 0 is the only element. A missing or nil response value converts to
            ' Nothing, not to an empty string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDetermineSDUP(ByVal ExternalId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Returns at once. The base class looks up the DetermineSDUP method metadata by name,
            ' so the SOAP action and namespaces declared on DetermineSDUP apply here as well.
            Return Me.BeginInvoke("DetermineSDUP", New Object() {ExternalId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDetermineSDUP(ByVal asyncResult As System.IAsyncResult) As String
            ' Must receive the IAsyncResult returned by BeginDetermineSDUP on this same instance.
            ' It blocks if the call is still running, and it rethrows any fault the call produced.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DetermineSDUPAsync(ByVal ExternalId As String)
            ' Passing Nothing as userState leaves the caller unable to tell concurrent calls apart
            ' in the Completed handler or to cancel one of them individually.
            Me.DetermineSDUPAsync(ExternalId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DetermineSDUPAsync(ByVal ExternalId As String, ByVal userState As Object)
            ' Same lazy caching of the completion delegate as the other Async overloads, keyed to
            ' this operation's own field so completions are never routed to another operation's
            ' handler.
            If (Me.DetermineSDUPOperationCompleted Is Nothing) Then
                Me.DetermineSDUPOperationCompleted = AddressOf Me.OnDetermineSDUPOperationCompleted
            End If
            ' The base class rejects a userState that a pending call on this instance is still
            ' using, so give each concurrent DetermineSDUP call its own state object.
            Me.InvokeAsync("DetermineSDUP", New Object() {ExternalId}, Me.DetermineSDUPOperationCompleted, userState)
        End Sub
        
        Private Sub OnDetermineSDUPOperationCompleted(ByVal arg As Object)
            ' The subscriber check happens at completion time, not at start. A handler added after
            ' DetermineSDUPAsync was called, but before the response arrived, still receives the
            ' result.
            If (Not (Me.DetermineSDUPCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers run on the context captured by DetermineSDUPAsync. On a UI thread they
                ' can update controls directly, but a thread that blocks waiting for this event on
                ' that same context would never see it raised.
                RaiseEvent DetermineSDUPCompleted(Me, New DetermineSDUPCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/DetermineAutomaticUpdates", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function DetermineAutomaticUpdates(ByVal ExternalId As String) As String
            ' Same single-string request shape as DetermineSDUP but a different SOAP action. The
            ' service tells the two apart only by the action URI and the wrapper element name.
            Dim results() As Object = Me.Invoke("DetermineAutomaticUpdates", New Object() {ExternalId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDetermineAutomaticUpdates(ByVal ExternalId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' If a callback is given, it runs when the response arrives, usually on a thread-pool
            ' thread rather than the caller's context. It should call EndDetermineAutomaticUpdates
            ' to get the string or the fault.
            Return Me.BeginInvoke("DetermineAutomaticUpdates", New Object() {ExternalId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDetermineAutomaticUpdates(ByVal asyncResult As System.IAsyncResult) As String
            ' Unpacks slot 0 exactly as the blocking call does, so a nil response likewise becomes
            ' Nothing.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DetermineAutomaticUpdatesAsync(ByVal ExternalId As String)
            Me.DetermineAutomaticUpdatesAsync(ExternalId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DetermineAutomaticUpdatesAsync(ByVal ExternalId As String, ByVal userState As Object)
            ' Unlike the Begin/End pair, this style reports completion only through the
            ' DetermineAutomaticUpdatesCompleted event; no IAsyncResult is handed back to the
            ' caller.
            If (Me.DetermineAutomaticUpdatesOperationCompleted Is Nothing) Then
                Me.DetermineAutomaticUpdatesOperationCompleted = AddressOf Me.OnDetermineAutomaticUpdatesOperationCompleted
            End If
            Me.InvokeAsync("DetermineAutomaticUpdates", New Object() {ExternalId}, Me.DetermineAutomaticUpdatesOperationCompleted, userState)
        End Sub
        
        Private Sub OnDetermineAutomaticUpdatesOperationCompleted(ByVal arg As Object)
            ' As with the other handlers, an unsubscribed event means the string returned by the
            ' service is discarded.
            If (Not (Me.DetermineAutomaticUpdatesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DetermineAutomaticUpdatesCompleted(Me, New DetermineAutomaticUpdatesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/InsertNewParticipantAndReturnD" & _
            "CN", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function InsertNewParticipantAndReturnDCN(ByVal LastName As String, ByVal FirstName As String, ByVal MiddleInitial As String, ByVal SSN As String, ByVal Gender As String, ByVal DOB As String, ByVal RaceCode As String, ByVal Language As String) As String
            ' The eight values are sent in this exact order and named by position after the
            ' method's parameters. Reordering the array without also reordering the signature
            ' would, for example, put the SSN value under the Gender element. DOB is sent as
            ' whatever text the caller supplies; no date formatting happens here.
            Dim results() As Object = Me.Invoke("InsertNewParticipantAndReturnDCN", New Object() {LastName, FirstName, MiddleInitial, SSN, Gender, DOB, RaceCode, Language})
            ' The returned string is whatever the service places in the response; nothing here
            ' parses or validates it.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginInsertNewParticipantAndReturnDCN(ByVal LastName As String, ByVal FirstName As String, ByVal MiddleInitial As String, ByVal SSN As String, ByVal Gender As String, ByVal DOB As String, ByVal RaceCode As String, ByVal Language As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Argument order must stay the same as in InsertNewParticipantAndReturnDCN, because
            ' the Begin path serializes against that method's parameter list.
            Return Me.BeginInvoke("InsertNewParticipantAndReturnDCN", New Object() {LastName, FirstName, MiddleInitial, SSN, Gender, DOB, RaceCode, Language}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndInsertNewParticipantAndReturnDCN(ByVal asyncResult As System.IAsyncResult) As String
            ' Any fault from the insert is thrown here, not from
            ' BeginInsertNewParticipantAndReturnDCN, so error handling belongs around this call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub InsertNewParticipantAndReturnDCNAsync(ByVal LastName As String, ByVal FirstName As String, ByVal MiddleInitial As String, ByVal SSN As String, ByVal Gender As String, ByVal DOB As String, ByVal RaceCode As String, ByVal Language As String)
            ' Convenience overload that forwards all eight fields unchanged with Nothing as
            ' userState.
            Me.InsertNewParticipantAndReturnDCNAsync(LastName, FirstName, MiddleInitial, SSN, Gender, DOB, RaceCode, Language, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub InsertNewParticipantAndReturnDCNAsync(ByVal LastName As String, ByVal FirstName As String, ByVal MiddleInitial As String, ByVal SSN As String, ByVal Gender As String, ByVal DOB As String, ByVal RaceCode As String, ByVal Language As String, ByVal userState As Object)
            If (Me.InsertNewParticipantAndReturnDCNOperationCompleted Is Nothing) Then
                Me.InsertNewParticipantAndReturnDCNOperationCompleted = AddressOf Me.OnInsertNewParticipantAndReturnDCNOperationCompleted
            End If
            ' The argument order matches the blocking method, so the same positional mapping of
            ' fields to request elements applies.
            Me.InvokeAsync("InsertNewParticipantAndReturnDCN", New Object() {LastName, FirstName, MiddleInitial, SSN, Gender, DOB, RaceCode, Language}, Me.InsertNewParticipantAndReturnDCNOperationCompleted, userState)
        End Sub
        
        Private Sub OnInsertNewParticipantAndReturnDCNOperationCompleted(ByVal arg As Object)
            If (Not (Me.InsertNewParticipantAndReturnDCNCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event arguments carry the raw Results array; the string returned by the
                ' service sits at index 0 of it.
                RaiseEvent InsertNewParticipantAndReturnDCNCompleted(Me, New InsertNewParticipantAndReturnDCNCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/UpdateParticipantInVelvirex", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function UpdateParticipantInVelvirex(ByVal DCN As String, ByVal LastName As String, ByVal FirstName As String, ByVal MiddleInitial As String, ByVal SSN As String, ByVal Gender As String, ByVal DOB As String, ByVal RaceCode As String, ByVal Language As String) As String
            ' DCN comes first, followed by the same eight fields in the same order as
            ' InsertNewParticipantAndReturnDCN, so each request carries nine child elements in the
            ' wrapper.
            Dim results() As Object = Me.Invoke("UpdateParticipantInVelvirex", New Object() {DCN, LastName, FirstName, MiddleInitial, SSN, Gender, DOB, RaceCode, Language})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginUpdateParticipantInVelvirex(ByVal DCN As String, ByVal LastName As String, ByVal FirstName As String, ByVal MiddleInitial As String, ByVal SSN As String, ByVal Gender As String, ByVal DOB As String, ByVal RaceCode As String, ByVal Language As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The nine-value array must match UpdateParticipantInVelvirex position for position,
            ' because the Begin path serializes against that signature.
            Return Me.BeginInvoke("UpdateParticipantInVelvirex", New Object() {DCN, LastName, FirstName, MiddleInitial, SSN, Gender, DOB, RaceCode, Language}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndUpdateParticipantInVelvirex(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Like the other End methods, this rethrows a fault from the update and otherwise
            ' returns slot 0 as a string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub UpdateParticipantInVelvirexAsync(ByVal DCN As String, ByVal LastName As String, ByVal FirstName As String, ByVal MiddleInitial As String, ByVal SSN As String, ByVal Gender As String, ByVal DOB As String, ByVal RaceCode As String, ByVal Language As String)
            ' Forwards all nine values with Nothing as userState, so this call cannot be cancelled
            ' individually through CancelAsync.
            Me.UpdateParticipantInVelvirexAsync(DCN, LastName, FirstName, MiddleInitial, SSN, Gender, DOB, RaceCode, Language, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UpdateParticipantInVelvirexAsync(ByVal DCN As String, ByVal LastName As String, ByVal FirstName As String, ByVal MiddleInitial As String, ByVal SSN As String, ByVal Gender As String, ByVal DOB As String, ByVal RaceCode As String, ByVal Language As String, ByVal userState As Object)
            If (Me.UpdateParticipantInVelvirexOperationCompleted Is Nothing) Then
                Me.UpdateParticipantInVelvirexOperationCompleted = AddressOf Me.OnUpdateParticipantInVelvirexOperationCompleted
            End If
            ' Shares the cached-delegate pattern; the field is per operation, so an update and an
            ' insert can be pending together without interfering.
            Me.InvokeAsync("UpdateParticipantInVelvirex", New Object() {DCN, LastName, FirstName, MiddleInitial, SSN, Gender, DOB, RaceCode, Language}, Me.UpdateParticipantInVelvirexOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateParticipantInVelvirexOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdateParticipantInVelvirexCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The forwarded Error lets a handler tell a failed update from a successful one
                ' whose returned string happens to be empty.
                RaiseEvent UpdateParticipantInVelvirexCompleted(Me, New UpdateParticipantInVelvirexCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SearchExternalSystem", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SearchExternalSystem(ByVal DCN As String, ByVal SSN As String, ByVal LastName As String, ByVal FirstName As String, ByVal DOB As String, ByVal Gender As String) As String
            ' Argument order here differs from the insert and update calls: DCN, SSN, LastName,
            ' FirstName, DOB, Gender. Reusing the insert order would put LastName in the DCN
            ' element, FirstName in SSN, MiddleInitial in LastName and SSN in FirstName, and the
            ' search would still be sent without error.
            Dim results() As Object = Me.Invoke("SearchExternalSystem", New Object() {DCN, SSN, LastName, FirstName, DOB, Gender})
            ' The search result comes back as one string, so any structure inside it must be
            ' parsed by the caller.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSearchExternalSystem(ByVal DCN As String, ByVal SSN As String, ByVal LastName As String, ByVal FirstName As String, ByVal DOB As String, ByVal Gender As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same six-value order as SearchExternalSystem; keep the two in step when
            ' changing either.
            Return Me.BeginInvoke("SearchExternalSystem", New Object() {DCN, SSN, LastName, FirstName, DOB, Gender}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSearchExternalSystem(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SearchExternalSystemAsync(ByVal DCN As String, ByVal SSN As String, ByVal LastName As String, ByVal FirstName As String, ByVal DOB As String, ByVal Gender As String)
            ' Forwards the six search fields with Nothing as userState.
            Me.SearchExternalSystemAsync(DCN, SSN, LastName, FirstName, DOB, Gender, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SearchExternalSystemAsync(ByVal DCN As String, ByVal SSN As String, ByVal LastName As String, ByVal FirstName As String, ByVal DOB As String, ByVal Gender As String, ByVal userState As Object)
            If (Me.SearchExternalSystemOperationCompleted Is Nothing) Then
                Me.SearchExternalSystemOperationCompleted = AddressOf Me.OnSearchExternalSystemOperationCompleted
            End If
            ' Because the search takes no state of its own, two searches with different criteria
            ' can run at once as long as each has a distinct userState.
            Me.InvokeAsync("SearchExternalSystem", New Object() {DCN, SSN, LastName, FirstName, DOB, Gender}, Me.SearchExternalSystemOperationCompleted, userState)
        End Sub
        
        Private Sub OnSearchExternalSystemOperationCompleted(ByVal arg As Object)
            If (Not (Me.SearchExternalSystemCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers receive the search string through the Results array forwarded here.
                RaiseEvent SearchExternalSystemCompleted(Me, New SearchExternalSystemCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveDupScenerio1", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveDupScenerio1(ByVal DupDataXML As String) As String
            ' DupDataXML is sent as one string parameter, so the XML text is escaped as element
            ' content rather than embedded as markup. Callers pass it as ordinary text, and the
            ' service sees the same characters.
            Dim results() As Object = Me.Invoke("SaveDupScenerio1", New Object() {DupDataXML})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveDupScenerio1(ByVal DupDataXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the XML string under the SaveDupScenerio1 action, the same as the blocking
            ' call.
            Return Me.BeginInvoke("SaveDupScenerio1", New Object() {DupDataXML}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveDupScenerio1(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' A Nothing result here means the response element was absent or nil, not an empty
            ' string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveDupScenerio1Async(ByVal DupDataXML As String)
            ' Forwards the XML with Nothing as userState.
            Me.SaveDupScenerio1Async(DupDataXML, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveDupScenerio1Async(ByVal DupDataXML As String, ByVal userState As Object)
            If (Me.SaveDupScenerio1OperationCompleted Is Nothing) Then
                Me.SaveDupScenerio1OperationCompleted = AddressOf Me.OnSaveDupScenerio1OperationCompleted
            End If
            ' The whole XML document travels in the single argument slot; its size is limited only
            ' by the request itself.
            Me.InvokeAsync("SaveDupScenerio1", New Object() {DupDataXML}, Me.SaveDupScenerio1OperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveDupScenerio1OperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveDupScenerio1CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are forwarded so a handler can tell a rejected save from a
                ' completed one.
                RaiseEvent SaveDupScenerio1Completed(Me, New SaveDupScenerio1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveDupScenerio2", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveDupScenerio2(ByVal DupDataXML As String) As String
            ' Request shape is identical to SaveDupScenerio1; only the SOAP action and wrapper
            ' element differ. Swapping the two method names therefore sends the same payload to
            ' the other operation without any error on this side.
            Dim results() As Object = Me.Invoke("SaveDupScenerio2", New Object() {DupDataXML})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveDupScenerio2(ByVal DupDataXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Async variant of SaveDupScenerio2, sharing its action and namespaces through the
            ' method-name lookup.
            Return Me.BeginInvoke("SaveDupScenerio2", New Object() {DupDataXML}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveDupScenerio2(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveDupScenerio2Async(ByVal DupDataXML As String)
            Me.SaveDupScenerio2Async(DupDataXML, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveDupScenerio2Async(ByVal DupDataXML As String, ByVal userState As Object)
            If (Me.SaveDupScenerio2OperationCompleted Is Nothing) Then
                ' Uses its own callback field, separate from SaveDupScenerio1, so completions of
                ' the two save operations stay apart.
                Me.SaveDupScenerio2OperationCompleted = AddressOf Me.OnSaveDupScenerio2OperationCompleted
            End If
            Me.InvokeAsync("SaveDupScenerio2", New Object() {DupDataXML}, Me.SaveDupScenerio2OperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveDupScenerio2OperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveDupScenerio2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises SaveDupScenerio2Completed only; subscribers of the other save events are
                ' not notified.
                RaiseEvent SaveDupScenerio2Completed(Me, New SaveDupScenerio2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveUnDupScenerio1", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveUnDupScenerio1(ByVal DupDataXML As String) As String
            ' Takes a parameter named DupDataXML like the duplicate saves, but is dispatched under
            ' the SaveUnDupScenerio1 action, so the action alone selects the operation.
            Dim results() As Object = Me.Invoke("SaveUnDupScenerio1", New Object() {DupDataXML})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveUnDupScenerio1(ByVal DupDataXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form of SaveUnDupScenerio1; pair it with EndSaveUnDupScenerio1 from the same
            ' instance.
            Return Me.BeginInvoke("SaveUnDupScenerio1", New Object() {DupDataXML}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveUnDupScenerio1(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveUnDupScenerio1Async(ByVal DupDataXML As String)
            Me.SaveUnDupScenerio1Async(DupDataXML, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveUnDupScenerio1Async(ByVal DupDataXML As String, ByVal userState As Object)
            If (Me.SaveUnDupScenerio1OperationCompleted Is Nothing) Then
                Me.SaveUnDupScenerio1OperationCompleted = AddressOf Me.OnSaveUnDupScenerio1OperationCompleted
            End If
            ' Routes completion to OnSaveUnDupScenerio1OperationCompleted through the cached
            ' delegate.
            Me.InvokeAsync("SaveUnDupScenerio1", New Object() {DupDataXML}, Me.SaveUnDupScenerio1OperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveUnDupScenerio1OperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveUnDupScenerio1CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveUnDupScenerio1Completed(Me, New SaveUnDupScenerio1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveUnDupScenerio2", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveUnDupScenerio2(ByVal DupDataXML As String) As String
            ' Same single XML string argument as the other three scenario saves, sent under the
            ' SaveUnDupScenerio2 action.
            Dim results() As Object = Me.Invoke("SaveUnDupScenerio2", New Object() {DupDataXML})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveUnDupScenerio2(ByVal DupDataXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveUnDupScenerio2", New Object() {DupDataXML}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveUnDupScenerio2(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the service's string from slot 0 after rethrowing any fault the call
            ' produced.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveUnDupScenerio2Async(ByVal DupDataXML As String)
            Me.SaveUnDupScenerio2Async(DupDataXML, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveUnDupScenerio2Async(ByVal DupDataXML As String, ByVal userState As Object)
            If (Me.SaveUnDupScenerio2OperationCompleted Is Nothing) Then
                Me.SaveUnDupScenerio2OperationCompleted = AddressOf Me.OnSaveUnDupScenerio2OperationCompleted
            End If
            ' A pending SaveUnDupScenerio2 call can be cancelled with CancelAsync by passing the
            ' same userState given here.
            Me.InvokeAsync("SaveUnDupScenerio2", New Object() {DupDataXML}, Me.SaveUnDupScenerio2OperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveUnDupScenerio2OperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveUnDupScenerio2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The arguments are built only when a SaveUnDupScenerio2Completed handler is
                ' attached at completion time.
                RaiseEvent SaveUnDupScenerio2Completed(Me, New SaveUnDupScenerio2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveAutomaticExternalUpdates", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveAutomaticExternalUpdates(ByVal UpdateDataXML As String) As String
            ' UpdateDataXML is carried as escaped text inside one element, in the same way as
            ' DupDataXML in the scenario saves. Only a blocking call is declared for this
            ' operation, so it holds the calling thread until the service answers or the Timeout
            ' property elapses.
            Dim results() As Object = Me.Invoke("SaveAutomaticExternalUpdates", New Object() {UpdateDataXML})
            ' As elsewhere, the single result in slot 0 is converted to a string, and a nil
            ' response becomes Nothing.
            Return CType(results(0),String)
        End Function
    End Class
    
End Namespace
