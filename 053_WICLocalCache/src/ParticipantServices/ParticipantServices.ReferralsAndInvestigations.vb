Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ParticipantServices
    
    Partial Public Class ParticipantServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion callback for the event-based GetMemberListItems call. InvokeAsync passes it
        ''' an InvokeCompletedEventArgs typed as Object, and it turns that into
        ''' GetMemberListItemsCompletedEventArgs for the GetMemberListItemsCompleted event.
        ''' </summary>
        Private Sub OnGetMemberListItemsOperationCompleted(ByVal arg As Object)
            ' RaiseEvent in Visual Basic already does nothing when no handler is attached. This
            ' test only avoids building the args object in that case.
            If (Not (Me.GetMemberListItemsCompletedEvent) Is Nothing) Then
                ' The cast holds because InvokeAsync always hands its callback an
                ' InvokeCompletedEventArgs. Any other caller passing a different object would get
                ' InvalidCastException here.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The four values go to the args constructor by position: results, error,
                ' cancelled flag, user state. Their order must match that constructor's parameter
                ' list.
                RaiseEvent GetMemberListItemsCompleted(Me, New GetMemberListItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' In document/literal wrapped style the request is one element named after the operation,
        ''' and each parameter name becomes a child element name in the request namespace. Renaming
        ''' a parameter or editing the action or namespace strings changes the message the service
        ''' receives, so they must stay in step with the service contract.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetMemberAddress", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function GetMemberAddress(ByVal stateWicIds() As String) As String
            ' The string given to Invoke names the method whose attributes describe the message,
            ' and the array must list arguments in that method's parameter order. Element 0 of the
            ' result is the operation's return value. The call blocks until the response arrives;
            ' a SOAP fault surfaces as SoapException and a transport failure as WebException.
            Dim results() As Object = Me.Invoke("GetMemberAddress", New Object() {stateWicIds})
            ' A nil or absent return element gives Nothing here rather than an exception, so
            ' callers must allow for a Nothing string.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' New Object() {stateWicIds} makes a one-element array whose only item is the String
        ''' array. With ids {"A","B"}, the base class sees one argument, not two. Passing
        ''' stateWicIds alone would, through array covariance, be read as two separate arguments and
        ''' no longer match the one-parameter operation.
        ''' </summary>
        Public Function BeginGetMemberAddress(ByVal stateWicIds() As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' BeginInvoke looks up the attributes on GetMemberAddress by this name, so the same
            ' action, namespaces and compression attribute apply to the asynchronous forms. It
            ' returns at once, and the callback may run on a worker thread rather than the UI
            ' thread.
            Return Me.BeginInvoke("GetMemberAddress", New Object() {stateWicIds}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Pass the IAsyncResult returned by BeginGetMemberAddress here once to collect the address
        ''' string. The asyncState given to the Begin call is readable from that IAsyncResult as
        ''' AsyncState.
        ''' </summary>
        Public Function EndGetMemberAddress(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits if the call is still running and rethrows any fault or transport
            ' error from it. Exceptions from a Begin call therefore appear here, not in
            ' BeginGetMemberAddress.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' A Nothing in element 0 stays Nothing through the CType, just as in the blocking
            ' call.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetMemberAddressAsync(ByVal stateWicIds() As String)
            ' This overload passes Nothing as userState, so a handler cannot tell apart concurrent
            ' calls started this way.
            Me.GetMemberAddressAsync(stateWicIds, Nothing)
        End Sub
        
        Public Overloads Sub GetMemberAddressAsync(ByVal stateWicIds() As String, ByVal userState As Object)
            ' The delegate is built only once; every later call reuses the cached one.
            If (Me.GetMemberAddressOperationCompleted Is Nothing) Then
                ' No lock guards this lazy set. If two threads race, each stores an equivalent
                ' delegate bound to the same instance, so whichever one remains behaves the same.
                Me.GetMemberAddressOperationCompleted = AddressOf Me.OnGetMemberAddressOperationCompleted
            End If
            ' InvokeAsync captures the current synchronization context, so a call started on a
            ' Windows Forms thread raises its completion event back on that thread. userState is
            ' handed back in the event args and is the key CancelAsync takes to cancel this
            ' particular call.
            Me.InvokeAsync("GetMemberAddress", New Object() {stateWicIds}, Me.GetMemberAddressOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetMemberAddressOperationCompleted(ByVal arg As Object)
            ' GetMemberAddressCompletedEvent is the backing field Visual Basic generates for the
            ' event, and it is Nothing while no handler is attached. In that case the result,
            ' including any error, is dropped without notice.
            If (Not (Me.GetMemberAddressCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error, Cancelled and UserState pass through unchanged, so handlers should check
                ' Error and Cancelled before reading the result.
                RaiseEvent GetMemberAddressCompleted(Me, New GetMemberAddressCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Blocking request for one agency and service site. agencyId and serviceSiteId become the
        ''' two child elements of the request wrapper, in that order, and are named exactly as the
        ''' parameters.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetReferralPrograms", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function GetReferralPrograms(ByVal agencyId As String, ByVal serviceSiteId As String) As String
            ' Neither id is checked here. Whatever strings the caller passes, Nothing included, go
            ' to the serializer unchanged. The name string is only checked at run time, so a
            ' misspelling compiles but fails when the call is made.
            Dim results() As Object = Me.Invoke("GetReferralPrograms", New Object() {agencyId, serviceSiteId})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The two ids come before callback and asyncState, mirroring the two-element array given
        ''' to BeginInvoke.
        ''' </summary>
        Public Function BeginGetReferralPrograms(ByVal agencyId As String, ByVal serviceSiteId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetReferralPrograms", New Object() {agencyId, serviceSiteId}, callback, asyncState)
        End Function
        
        Public Function EndGetReferralPrograms(ByVal asyncResult As System.IAsyncResult) As String
            ' Any fault or transport error from the pending GetReferralPrograms call is rethrown
            ' at this point.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Delegates to the full overload with Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetReferralProgramsAsync(ByVal agencyId As String, ByVal serviceSiteId As String)
            Me.GetReferralProgramsAsync(agencyId, serviceSiteId, Nothing)
        End Sub
        
        Public Overloads Sub GetReferralProgramsAsync(ByVal agencyId As String, ByVal serviceSiteId As String, ByVal userState As Object)
            If (Me.GetReferralProgramsOperationCompleted Is Nothing) Then
                Me.GetReferralProgramsOperationCompleted = AddressOf Me.OnGetReferralProgramsOperationCompleted
            End If
            ' The argument array is rebuilt on every call, with agencyId first and serviceSiteId
            ' second, the same as the blocking form.
            Me.InvokeAsync("GetReferralPrograms", New Object() {agencyId, serviceSiteId}, Me.GetReferralProgramsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetReferralProgramsOperationCompleted(ByVal arg As Object)
            ' With no GetReferralProgramsCompleted handler attached, the program list and any
            ' error from this call are dropped.
            If (Not (Me.GetReferralProgramsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' UserState is the object passed to the three-argument GetReferralProgramsAsync
                ' overload, or Nothing when the two-argument overload started the call.
                RaiseEvent GetReferralProgramsCompleted(Me, New GetReferralProgramsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes the same two ids in the same order as GetReferralPrograms. Only the SOAP action
        ''' and the wrapper element name differ, so the operation name alone tells the service which
        ''' list to return.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetReferralItems", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function GetReferralItems(ByVal agencyId As String, ByVal serviceSiteId As String) As String
            ' Element 0 of the results is the referral items string returned by the service.
            Dim results() As Object = Me.Invoke("GetReferralItems", New Object() {agencyId, serviceSiteId})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the call and returns at once. The result must be collected through
        ''' EndGetReferralItems with the IAsyncResult returned here.
        ''' </summary>
        Public Function BeginGetReferralItems(ByVal agencyId As String, ByVal serviceSiteId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetReferralItems", New Object() {agencyId, serviceSiteId}, callback, asyncState)
        End Function
        
        Public Function EndGetReferralItems(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke blocks the calling thread if the request is still in flight.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetReferralItemsAsync(ByVal agencyId As String, ByVal serviceSiteId As String)
            ' Delegates to the full overload with Nothing as userState.
            Me.GetReferralItemsAsync(agencyId, serviceSiteId, Nothing)
        End Sub
        
        Public Overloads Sub GetReferralItemsAsync(ByVal agencyId As String, ByVal serviceSiteId As String, ByVal userState As Object)
            If (Me.GetReferralItemsOperationCompleted Is Nothing) Then
                Me.GetReferralItemsOperationCompleted = AddressOf Me.OnGetReferralItemsOperationCompleted
            End If
            ' Completion is reported only through GetReferralItemsCompleted. This method itself
            ' returns before the response arrives.
            Me.InvokeAsync("GetReferralItems", New Object() {agencyId, serviceSiteId}, Me.GetReferralItemsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetReferralItemsOperationCompleted(ByVal arg As Object)
            ' The handler check mirrors the other operations; without a subscriber, results from
            ' GetReferralItemsAsync are discarded.
            If (Not (Me.GetReferralItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are passed through unchanged from the base class's
                ' completion arguments.
                RaiseEvent GetReferralItemsCompleted(Me, New GetReferralItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike GetMemberAddress, which takes an array of ids, this takes a single stateWicId.
        ''' Contacts for several participants therefore need one call per id.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetReferralContacts", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function GetReferralContacts(ByVal stateWicId As String) As String
            ' The one-element array holds the single id string.
            Dim results() As Object = Me.Invoke("GetReferralContacts", New Object() {stateWicId})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' asyncState is returned only through the IAsyncResult. It is separate from the userState
        ''' of the Async overloads and never reaches any completion event.
        ''' </summary>
        Public Function BeginGetReferralContacts(ByVal stateWicId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetReferralContacts", New Object() {stateWicId}, callback, asyncState)
        End Function
        
        Public Function EndGetReferralContacts(ByVal asyncResult As System.IAsyncResult) As String
            ' Results must come from an IAsyncResult produced by BeginGetReferralContacts, so that
            ' element 0 holds this operation's return value.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetReferralContactsAsync(ByVal stateWicId As String)
            ' Delegates to the full overload with Nothing as userState.
            Me.GetReferralContactsAsync(stateWicId, Nothing)
        End Sub
        
        Public Overloads Sub GetReferralContactsAsync(ByVal stateWicId As String, ByVal userState As Object)
            If (Me.GetReferralContactsOperationCompleted Is Nothing) Then
                Me.GetReferralContactsOperationCompleted = AddressOf Me.OnGetReferralContactsOperationCompleted
            End If
            ' A second call with the same non-Nothing userState, started while the first is still
            ' pending, makes the base class throw ArgumentException, because it requires a unique
            ' state object for each outstanding call.
            Me.InvokeAsync("GetReferralContacts", New Object() {stateWicId}, Me.GetReferralContactsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetReferralContactsOperationCompleted(ByVal arg As Object)
            ' The contacts string reaches callers only through GetReferralContactsCompleted.
            ' Without a handler it is lost.
            If (Not (Me.GetReferralContactsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetReferralContactsCompleted(Me, New GetReferralContactsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Has the same single-id request shape as GetReferralContacts and differs only in action
        ''' and wrapper element. Mixing up the two methods still compiles and sends a valid request
        ''' for the other list.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetOtherReferralContacts", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function GetOtherReferralContacts(ByVal stateWicId As String) As String
            ' The single stateWicId is the only element of the argument array.
            Dim results() As Object = Me.Invoke("GetOtherReferralContacts", New Object() {stateWicId})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin form of GetOtherReferralContacts. Pair it with EndGetOtherReferralContacts.
        ''' </summary>
        Public Function BeginGetOtherReferralContacts(ByVal stateWicId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetOtherReferralContacts", New Object() {stateWicId}, callback, asyncState)
        End Function
        
        Public Function EndGetOtherReferralContacts(ByVal asyncResult As System.IAsyncResult) As String
            ' Any service fault from this call surfaces here as SoapException.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetOtherReferralContactsAsync(ByVal stateWicId As String)
            ' Delegates to the full overload with Nothing as userState.
            Me.GetOtherReferralContactsAsync(stateWicId, Nothing)
        End Sub
        
        Public Overloads Sub GetOtherReferralContactsAsync(ByVal stateWicId As String, ByVal userState As Object)
            If (Me.GetOtherReferralContactsOperationCompleted Is Nothing) Then
                Me.GetOtherReferralContactsOperationCompleted = AddressOf Me.OnGetOtherReferralContactsOperationCompleted
            End If
            ' Uses its own cached delegate, so its completion event is separate from that of
            ' GetReferralContactsAsync.
            Me.InvokeAsync("GetOtherReferralContacts", New Object() {stateWicId}, Me.GetOtherReferralContactsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetOtherReferralContactsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetOtherReferralContactsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' UserState lets a handler match this event to the call that started it when
                ' several calls are pending.
                RaiseEvent GetOtherReferralContactsCompleted(Me, New GetOtherReferralContactsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Fetches investigation results for one stateWicId and returns the service's response as a
        ''' String.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetInvestigationResults", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function GetInvestigationResults(ByVal stateWicId As String) As String
            ' The one-element array holds the stateWicId.
            Dim results() As Object = Me.Invoke("GetInvestigationResults", New Object() {stateWicId})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin form of GetInvestigationResults. It returns immediately with an IAsyncResult for
        ''' EndGetInvestigationResults.
        ''' </summary>
        Public Function BeginGetInvestigationResults(ByVal stateWicId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetInvestigationResults", New Object() {stateWicId}, callback, asyncState)
        End Function
        
        Public Function EndGetInvestigationResults(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the request completes if it has not already.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetInvestigationResultsAsync(ByVal stateWicId As String)
            ' Delegates to the full overload with Nothing as userState.
            Me.GetInvestigationResultsAsync(stateWicId, Nothing)
        End Sub
        
        Public Overloads Sub GetInvestigationResultsAsync(ByVal stateWicId As String, ByVal userState As Object)
            If (Me.GetInvestigationResultsOperationCompleted Is Nothing) Then
                Me.GetInvestigationResultsOperationCompleted = AddressOf Me.OnGetInvestigationResultsOperationCompleted
            End If
            ' To cancel this call later, pass the same userState object to CancelAsync. A call
            ' started with Nothing cannot be singled out that way.
            Me.InvokeAsync("GetInvestigationResults", New Object() {stateWicId}, Me.GetInvestigationResultsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetInvestigationResultsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetInvestigationResultsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers should check Error and Cancelled before using the results string
                ' carried in the args.
                RaiseEvent GetInvestigationResultsCompleted(Me, New GetInvestigationResultsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends two state WIC ids and an investigation code. The parameter names StateWicId1,
        ''' StateWicId2 and InvestigationCode become case-sensitive XML element names, so changing
        ''' their spelling or case changes the request the service receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveInvestigationCode", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function SaveInvestigationCode(ByVal StateWicId1 As String, ByVal StateWicId2 As String, ByVal InvestigationCode As String) As String
            ' The array order must follow the signature: first id, second id, then the code.
            Dim results() As Object = Me.Invoke("SaveInvestigationCode", New Object() {StateWicId1, StateWicId2, InvestigationCode})
            ' Element 0 is the String the service returns for the save.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The three values come before callback and asyncState, in the same order as in the
        ''' blocking form.
        ''' </summary>
        Public Function BeginSaveInvestigationCode(ByVal StateWicId1 As String, ByVal StateWicId2 As String, ByVal InvestigationCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveInvestigationCode", New Object() {StateWicId1, StateWicId2, InvestigationCode}, callback, asyncState)
        End Function
        
        Public Function EndSaveInvestigationCode(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any fault raised while the save was in progress.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveInvestigationCodeAsync(ByVal StateWicId1 As String, ByVal StateWicId2 As String, ByVal InvestigationCode As String)
            ' Delegates to the full overload with Nothing as userState.
            Me.SaveInvestigationCodeAsync(StateWicId1, StateWicId2, InvestigationCode, Nothing)
        End Sub
        
        Public Overloads Sub SaveInvestigationCodeAsync(ByVal StateWicId1 As String, ByVal StateWicId2 As String, ByVal InvestigationCode As String, ByVal userState As Object)
            If (Me.SaveInvestigationCodeOperationCompleted Is Nothing) Then
                ' The cached delegate is shared by every save started through this method.
                Me.SaveInvestigationCodeOperationCompleted = AddressOf Me.OnSaveInvestigationCodeOperationCompleted
            End If
            ' The three values are placed in the array in signature order, identical to the
            ' blocking and Begin forms.
            Me.InvokeAsync("SaveInvestigationCode", New Object() {StateWicId1, StateWicId2, InvestigationCode}, Me.SaveInvestigationCodeOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveInvestigationCodeOperationCompleted(ByVal arg As Object)
            ' With no SaveInvestigationCodeCompleted handler attached, the caller receives neither
            ' confirmation nor failure for the save.
            If (Not (Me.SaveInvestigationCodeCompletedEvent) Is Nothing) Then
                ' The cast assumes the argument is the InvokeCompletedEventArgs passed in by
                ' InvokeAsync.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error holds the fault or transport exception if the save failed. A handler
                ' should inspect it before treating the code as stored.
                RaiseEvent SaveInvestigationCodeCompleted(Me, New SaveInvestigationCodeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends one agency id and an array of clinic ids. XmlSerializer writes the array as a
        ''' single selectedClinicIds element containing one child per clinic id.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetDelayedBloodWorkListItems", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function GetDelayedBloodWorkListItems(ByVal selectedAgencyId As String, ByVal selectedClinicIds() As String) As String
            ' The argument array has exactly two elements. For agency "7" and clinics
            ' {"1","2","3"}, element 0 is "7" and element 1 is the whole three-item clinic array.
            Dim results() As Object = Me.Invoke("GetDelayedBloodWorkListItems", New Object() {selectedAgencyId, selectedClinicIds})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin form with the same two-element argument array.
        ''' </summary>
        Public Function BeginGetDelayedBloodWorkListItems(ByVal selectedAgencyId As String, ByVal selectedClinicIds() As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetDelayedBloodWorkListItems", New Object() {selectedAgencyId, selectedClinicIds}, callback, asyncState)
        End Function
        
        Public Function EndGetDelayedBloodWorkListItems(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for and returns element 0 of the delayed blood work response.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetDelayedBloodWorkListItemsAsync(ByVal selectedAgencyId As String, ByVal selectedClinicIds() As String)
            ' Delegates to the full overload with Nothing as userState.
            Me.GetDelayedBloodWorkListItemsAsync(selectedAgencyId, selectedClinicIds, Nothing)
        End Sub
        
        ''' <summary>
        ''' The Async form sends the same two arguments in the same order as the blocking form.
        ''' </summary>
        Public Overloads Sub GetDelayedBloodWorkListItemsAsync(ByVal selectedAgencyId As String, ByVal selectedClinicIds() As String, ByVal userState As Object)
            If (Me.GetDelayedBloodWorkListItemsOperationCompleted Is Nothing) Then
                Me.GetDelayedBloodWorkListItemsOperationCompleted = AddressOf Me.OnGetDelayedBloodWorkListItemsOperationCompleted
            End If
            ' The operation name and the argument array match the blocking form exactly, so the
            ' same attributes and element names apply.
            Me.InvokeAsync("GetDelayedBloodWorkListItems", New Object() {selectedAgencyId, selectedClinicIds}, Me.GetDelayedBloodWorkListItemsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetDelayedBloodWorkListItemsOperationCompleted(ByVal arg As Object)
            ' The handler check mirrors the other operations; without a subscriber, results from
            ' GetDelayedBloodWorkListItemsAsync are discarded.
            If (Not (Me.GetDelayedBloodWorkListItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The args object receives the results array unchanged, together with the call's
                ' error, cancelled flag and user state.
                RaiseEvent GetDelayedBloodWorkListItemsCompleted(Me, New GetDelayedBloodWorkListItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' fromDate and toDate are Date values, which XmlSerializer writes as XML dateTime. The
        ''' time of day, not only the calendar date, is therefore part of what is sent.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetClientSummaryByServiceType", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function GetClientSummaryByServiceType(ByVal selectedAgencyId As String, ByVal selectedClinicIds() As String, ByVal fromDate As Date, ByVal toDate As Date) As String
            ' No check that fromDate precedes toDate happens here; the range reaches the service
            ' as given.
            Dim results() As Object = Me.Invoke("GetClientSummaryByServiceType", New Object() {selectedAgencyId, selectedClinicIds, fromDate, toDate})
            ' Element 0 is the summary string returned by the service.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The four values come before callback and asyncState, in the same order as the blocking
        ''' call.
        ''' </summary>
        Public Function BeginGetClientSummaryByServiceType(ByVal selectedAgencyId As String, ByVal selectedClinicIds() As String, ByVal fromDate As Date, ByVal toDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetClientSummaryByServiceType", New Object() {selectedAgencyId, selectedClinicIds, fromDate, toDate}, callback, asyncState)
        End Function
        
        Public Function EndGetClientSummaryByServiceType(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the summary request completes and rethrows any fault from it.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Date is a value type, so neither date can be Nothing. An unassigned Date variable sends
        ''' its default value of DateTime.MinValue.
        ''' </summary>
        Public Overloads Sub GetClientSummaryByServiceTypeAsync(ByVal selectedAgencyId As String, ByVal selectedClinicIds() As String, ByVal fromDate As Date, ByVal toDate As Date)
            Me.GetClientSummaryByServiceTypeAsync(selectedAgencyId, selectedClinicIds, fromDate, toDate, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState is the fifth argument here; the first four must stay in the blocking method's
        ''' order.
        ''' </summary>
        Public Overloads Sub GetClientSummaryByServiceTypeAsync(ByVal selectedAgencyId As String, ByVal selectedClinicIds() As String, ByVal fromDate As Date, ByVal toDate As Date, ByVal userState As Object)
            If (Me.GetClientSummaryByServiceTypeOperationCompleted Is Nothing) Then
                Me.GetClientSummaryByServiceTypeOperationCompleted = AddressOf Me.OnGetClientSummaryByServiceTypeOperationCompleted
            End If
            ' The four-element array keeps the order agency, clinics, fromDate, toDate. Swapping
            ' the two dates would still compile and would send a reversed range.
            Me.InvokeAsync("GetClientSummaryByServiceType", New Object() {selectedAgencyId, selectedClinicIds, fromDate, toDate}, Me.GetClientSummaryByServiceTypeOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetClientSummaryByServiceTypeOperationCompleted(ByVal arg As Object)
            ' The handler check mirrors the other operations; without a subscriber, the summary
            ' and any error from the Async call are discarded.
            If (Not (Me.GetClientSummaryByServiceTypeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The date range itself is not echoed back; handlers needing it should carry it in
                ' userState.
                RaiseEvent GetClientSummaryByServiceTypeCompleted(Me, New GetClientSummaryByServiceTypeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Saves a caseload given as a single AgencyCaseLoad string. Because the return is declared
        ''' as Object, the response element is deserialized without a fixed String type.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveAgencyCaseLoad", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function SaveAgencyCaseLoad(ByVal AgencyCaseLoad As String) As Object
            ' The one-element array carries the whole caseload string, so its length sets the size
            ' of the request body.
            Dim results() As Object = Me.Invoke("SaveAgencyCaseLoad", New Object() {AgencyCaseLoad})
            ' results(0) is returned as deserialized; callers must test its runtime type before
            ' using it.
            Return results(0)
        End Function
        
        ''' <summary>
        ''' Begin form of SaveAgencyCaseLoad. Its result is collected through EndSaveAgencyCaseLoad.
        ''' </summary>
        Public Function BeginSaveAgencyCaseLoad(ByVal AgencyCaseLoad As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveAgencyCaseLoad", New Object() {AgencyCaseLoad}, callback, asyncState)
        End Function
        
        Public Function EndSaveAgencyCaseLoad(ByVal asyncResult As System.IAsyncResult) As Object
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' As with the blocking call, the value comes back uncast and may be Nothing.
            Return results(0)
        End Function
        
        ''' <summary>
        ''' This overload gives Nothing as userState, so concurrent saves started through it cannot
        ''' be told apart in the completion handler.
        ''' </summary>
        Public Overloads Sub SaveAgencyCaseLoadAsync(ByVal AgencyCaseLoad As String)
            Me.SaveAgencyCaseLoadAsync(AgencyCaseLoad, Nothing)
        End Sub
        
        Public Overloads Sub SaveAgencyCaseLoadAsync(ByVal AgencyCaseLoad As String, ByVal userState As Object)
            ' The same lazy caching applies, so one delegate serves every SaveAgencyCaseLoadAsync
            ' call.
            If (Me.SaveAgencyCaseLoadOperationCompleted Is Nothing) Then
                Me.SaveAgencyCaseLoadOperationCompleted = AddressOf Me.OnSaveAgencyCaseLoadOperationCompleted
            End If
            ' The argument array holds the single AgencyCaseLoad string, the same as the blocking
            ' form.
            Me.InvokeAsync("SaveAgencyCaseLoad", New Object() {AgencyCaseLoad}, Me.SaveAgencyCaseLoadOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveAgencyCaseLoadOperationCompleted(ByVal arg As Object)
            ' With no handler attached, the outcome of a save, including a failure, is never
            ' reported to the caller.
            If (Not (Me.SaveAgencyCaseLoadCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Cancelled becomes true after CancelAsync is called with this call's userState.
                ' The service may still have received and applied the save before the
                ' cancellation.
                RaiseEvent SaveAgencyCaseLoadCompleted(Me, New SaveAgencyCaseLoadCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
    End Class
    
End Namespace
