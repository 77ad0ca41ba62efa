' Gives callers a SOAP client for the participant web service's operations on risk factors,
' waiting priorities, household members, addresses, referrals, investigations and delayed blood
' work, each returning one string from the server. Each operation comes in three styles that share
' the base class's machinery: a blocking call through Invoke, a Begin/End pair for the
' IAsyncResult pattern, and Async overloads that report through a Completed event. For the Async
' path, each operation keeps one callback delegate in a field, creates it on first use and reuses
' it after that. The matching On…OperationCompleted handler turns the base class's
' InvokeCompletedEventArgs into that operation's own event arguments. The method-name strings
' passed to the base class must stay equal to the names of the attributed synchronous methods.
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
        ''' Runs when an InvokeAsync call for GetIncomeEligibilityAmounts finishes. The base class
        ''' posts it through the synchronization context that was current when InvokeAsync was
        ''' called, so a UI caller receives the event on its UI thread.
        ''' </summary>
        Private Sub OnGetIncomeEligibilityAmountsOperationCompleted(ByVal arg As Object)
            ' The event's hidden backing field is Nothing while no handler is attached. In that
            ' case the result, any error and the cancel flag are dropped and no event is raised.
            If (Not (Me.GetIncomeEligibilityAmountsCompletedEvent) Is Nothing) Then
                ' The parameter is typed Object so the method fits the SendOrPostCallback
                ' delegate. The base class passes an InvokeCompletedEventArgs here, which is why
                ' the cast is made.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results is the object array read from the response, with the returned string at
                ' element 0. Error carries any SOAP fault or transport exception instead of
                ' throwing it, so handlers should check Error and Cancelled before they read the
                ' result.
                RaiseEvent GetIncomeEligibilityAmountsCompleted(Me, New GetIncomeEligibilityAmountsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveRiskFactors", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtension()>  _
        Public Function SaveRiskFactors(ByVal Participant As String) As String
            ' Blocks until the response arrives. The string must equal this method's name, because
            ' the base class takes the SOAP action, the namespaces and the attached extension
            ' attribute from the method of that name. A SOAP fault or HTTP failure comes back from
            ' this line as a thrown exception, not as a return value.
            Dim results() As Object = Me.Invoke("SaveRiskFactors", New Object() {Participant})
            ' Invoke puts the return value first in the array, followed by any out values. This
            ' operation has no out values, so only element 0 is read, and converting Nothing gives
            ' Nothing rather than an empty string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveRiskFactors(ByVal Participant As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the request and returns at once. The callback, if one is given, runs when the
            ' response arrives, not on the caller's synchronization context, and asyncState comes
            ' back through IAsyncResult.AsyncState. Each Begin call needs one matching
            ' EndSaveRiskFactors call to collect the result.
            Return Me.BeginInvoke("SaveRiskFactors", New Object() {Participant}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveRiskFactors(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits if the call is still running and rethrows any fault raised during
            ' it, so errors on the Begin path surface here rather than in BeginSaveRiskFactors.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same unwrapping as the blocking call: element 0 is the returned string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveRiskFactorsAsync(ByVal Participant As String)
            ' Forwards with Nothing as userState, so the completion event's UserState is Nothing.
            ' A call started this way can't be matched or cancelled by its state object.
            Me.SaveRiskFactorsAsync(Participant, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveRiskFactorsAsync(ByVal Participant As String, ByVal userState As Object)
            ' The delegate is created only on the first Async call and stored in the field. Later
            ' calls reuse the same instance, and every one of them completes through the same
            ' handler.
            If (Me.SaveRiskFactorsOperationCompleted Is Nothing) Then
                Me.SaveRiskFactorsOperationCompleted = AddressOf Me.OnSaveRiskFactorsOperationCompleted
            End If
            ' Returns immediately and routes completion to OnSaveRiskFactorsOperationCompleted.
            ' userState is also the key that the base class's CancelAsync takes, so concurrent
            ' calls need distinct state objects to be cancelled or matched one by one.
            Me.InvokeAsync("SaveRiskFactors", New Object() {Participant}, Me.SaveRiskFactorsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for SaveRiskFactorsAsync; it follows the same steps as the handler
        ''' above.
        ''' </summary>
        Private Sub OnSaveRiskFactorsOperationCompleted(ByVal arg As Object)
            ' With no SaveRiskFactorsCompleted handler attached, the outcome of the call is
            ' discarded silently, including any error.
            If (Not (Me.SaveRiskFactorsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The whole Results array is handed to the event arguments, so the saved result is
                ' read from them later, not here.
                RaiseEvent SaveRiskFactorsCompleted(Me, New SaveRiskFactorsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetWaitingPriorities", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtension()>  _
        Public Function GetWaitingPriorities() As String
            ' New Object(-1) {} sets an upper bound of -1, which in Visual Basic makes a
            ' zero-length array. The operation takes no parameters, and the argument array's
            ' length must match the method's parameter count of zero.
            Dim results() As Object = Me.Invoke("GetWaitingPriorities", New Object(-1) {})
            ' With no arguments sent, the only value that comes back is the returned string at
            ' element 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetWaitingPriorities(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the same empty argument array as the blocking call. The result is collected
            ' later through EndGetWaitingPriorities with the IAsyncResult returned here.
            Return Me.BeginInvoke("GetWaitingPriorities", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetWaitingPriorities(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the Begin call completes if it hasn't yet, and rethrows its fault.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetWaitingPrioritiesAsync()
            ' The parameterless overload passes Nothing as userState, so its completion carries no
            ' caller state.
            Me.GetWaitingPrioritiesAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetWaitingPrioritiesAsync(ByVal userState As Object)
            ' Lazily builds the completion delegate once per client instance. It is shared by
            ' every later GetWaitingPrioritiesAsync call on this instance.
            If (Me.GetWaitingPrioritiesOperationCompleted Is Nothing) Then
                Me.GetWaitingPrioritiesOperationCompleted = AddressOf Me.OnGetWaitingPrioritiesOperationCompleted
            End If
            ' The empty argument array matches the operation's zero parameters; completion goes to
            ' OnGetWaitingPrioritiesOperationCompleted.
            Me.InvokeAsync("GetWaitingPriorities", New Object(-1) {}, Me.GetWaitingPrioritiesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetWaitingPrioritiesOperationCompleted(ByVal arg As Object)
            ' Raises nothing unless a GetWaitingPrioritiesCompleted handler is attached.
            If (Not (Me.GetWaitingPrioritiesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error, Cancelled and UserState pass through unchanged, so a handler can tell a
                ' failed or cancelled call from one that succeeded.
                RaiseEvent GetWaitingPrioritiesCompleted(Me, New GetWaitingPrioritiesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtension()>  _
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetMemberListItems", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMemberListItems(ByVal householdId As String) As String
            ' householdId becomes the single element of the argument array. In wrapped literal
            ' style it is sent as a child element of the request element that is named after the
            ' operation.
            Dim results() As Object = Me.Invoke("GetMemberListItems", New Object() {householdId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetMemberListItems(ByVal householdId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same single-element argument array as the blocking call; pair it with
            ' EndGetMemberListItems.
            Return Me.BeginInvoke("GetMemberListItems", New Object() {householdId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetMemberListItems(ByVal asyncResult As System.IAsyncResult) As String
            ' Any fault from the GetMemberListItems call is rethrown here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetMemberListItemsAsync(ByVal householdId As String)
            ' Forwards with Nothing as userState.
            Me.GetMemberListItemsAsync(householdId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetMemberListItemsAsync(ByVal householdId As String, ByVal userState As Object)
            ' The delegate field starts as Nothing, so the first call fills it and later calls
            ' skip this step.
            If (Me.GetMemberListItemsOperationCompleted Is Nothing) Then
                Me.GetMemberListItemsOperationCompleted = AddressOf Me.OnGetMemberListItemsOperationCompleted
            End If
            ' Completion goes to OnGetMemberListItemsOperationCompleted, which builds
            ' GetMemberListItemsCompletedEventArgs from the base class's results.
            Me.InvokeAsync("GetMemberListItems", New Object() {householdId}, Me.GetMemberListItemsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetMemberListItemsOperationCompleted(ByVal arg As Object)
            ' No GetMemberListItemsCompleted handler means the result is dropped.
            If (Not (Me.GetMemberListItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The results array, error, cancel flag and user state are passed to the
                ' operation-specific event arguments in that order.
                RaiseEvent GetMemberListItemsCompleted(Me, New GetMemberListItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetMemberAddress", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtension()>  _
        Public Function GetMemberAddress(ByVal stateWicIds() As String) As String
            ' The whole String array is placed as one element inside the Object array. For
            ' example, passing two ids gives an argument array of length 1 whose element 0 is the
            ' two-item array, matching the method's single parameter rather than spreading the ids
            ' into two arguments.
            Dim results() As Object = Me.Invoke("GetMemberAddress", New Object() {stateWicIds})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetMemberAddress(ByVal stateWicIds() As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The ids array is wrapped the same way as in the blocking call, so the argument count
            ' stays 1 whatever the number of ids.
            Return Me.BeginInvoke("GetMemberAddress", New Object() {stateWicIds}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetMemberAddress(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the single string produced for all the requested ids together.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetMemberAddressAsync(ByVal stateWicIds() As String)
            ' Forwards with Nothing as userState.
            Me.GetMemberAddressAsync(stateWicIds, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetMemberAddressAsync(ByVal stateWicIds() As String, ByVal userState As Object)
            ' First use creates and stores the completion delegate for GetMemberAddress.
            If (Me.GetMemberAddressOperationCompleted Is Nothing) Then
                Me.GetMemberAddressOperationCompleted = AddressOf Me.OnGetMemberAddressOperationCompleted
            End If
            ' The array of ids is again wrapped as one argument. Completion goes to
            ' OnGetMemberAddressOperationCompleted.
            Me.InvokeAsync("GetMemberAddress", New Object() {stateWicIds}, Me.GetMemberAddressOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetMemberAddressOperationCompleted(ByVal arg As Object)
            ' No GetMemberAddressCompleted handler means the result is dropped.
            If (Not (Me.GetMemberAddressCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Converts the base class's arguments into GetMemberAddressCompletedEventArgs.
                RaiseEvent GetMemberAddressCompleted(Me, New GetMemberAddressCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtension()>  _
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetReferralPrograms", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetReferralPrograms(ByVal agencyId As String, ByVal serviceSiteId As String) As String
            ' The order agencyId, serviceSiteId in this array must match the method's parameter
            ' order, because the base class pairs the values with the parameters by position.
            Dim results() As Object = Me.Invoke("GetReferralPrograms", New Object() {agencyId, serviceSiteId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetReferralPrograms(ByVal agencyId As String, ByVal serviceSiteId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same two-element argument array, in the same order, as the blocking call.
            Return Me.BeginInvoke("GetReferralPrograms", New Object() {agencyId, serviceSiteId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetReferralPrograms(ByVal asyncResult As System.IAsyncResult) As String
            ' Fault from the Begin call is rethrown here; element 0 holds the returned string.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetReferralProgramsAsync(ByVal agencyId As String, ByVal serviceSiteId As String)
            ' Forwards both ids with Nothing as userState.
            Me.GetReferralProgramsAsync(agencyId, serviceSiteId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetReferralProgramsAsync(ByVal agencyId As String, ByVal serviceSiteId As String, ByVal userState As Object)
            ' First use creates and stores the completion delegate for GetReferralPrograms.
            If (Me.GetReferralProgramsOperationCompleted Is Nothing) Then
                Me.GetReferralProgramsOperationCompleted = AddressOf Me.OnGetReferralProgramsOperationCompleted
            End If
            ' Sends agencyId and serviceSiteId in declaration order; completion goes to
            ' OnGetReferralProgramsOperationCompleted.
            Me.InvokeAsync("GetReferralPrograms", New Object() {agencyId, serviceSiteId}, Me.GetReferralProgramsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetReferralProgramsOperationCompleted(ByVal arg As Object)
            ' No GetReferralProgramsCompleted handler means the result is dropped.
            If (Not (Me.GetReferralProgramsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds GetReferralProgramsCompletedEventArgs from the base class's results.
                RaiseEvent GetReferralProgramsCompleted(Me, New GetReferralProgramsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtension()>  _
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetReferralItems", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetReferralItems(ByVal agencyId As String, ByVal serviceSiteId As String) As String
            ' Takes the same two ids in the same order as GetReferralPrograms, but calls the
            ' GetReferralItems operation, chosen by the name string passed here.
            Dim results() As Object = Me.Invoke("GetReferralItems", New Object() {agencyId, serviceSiteId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetReferralItems(ByVal agencyId As String, ByVal serviceSiteId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The argument order must match the blocking call's.
            Return Me.BeginInvoke("GetReferralItems", New Object() {agencyId, serviceSiteId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetReferralItems(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for and unwraps the GetReferralItems response; any fault is rethrown here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetReferralItemsAsync(ByVal agencyId As String, ByVal serviceSiteId As String)
            ' Forwards both ids with Nothing as userState.
            Me.GetReferralItemsAsync(agencyId, serviceSiteId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetReferralItemsAsync(ByVal agencyId As String, ByVal serviceSiteId As String, ByVal userState As Object)
            ' First use creates and stores the completion delegate for GetReferralItems.
            If (Me.GetReferralItemsOperationCompleted Is Nothing) Then
                Me.GetReferralItemsOperationCompleted = AddressOf Me.OnGetReferralItemsOperationCompleted
            End If
            ' Completion goes to OnGetReferralItemsOperationCompleted.
            Me.InvokeAsync("GetReferralItems", New Object() {agencyId, serviceSiteId}, Me.GetReferralItemsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetReferralItemsOperationCompleted(ByVal arg As Object)
            ' No GetReferralItemsCompleted handler means the result is dropped.
            If (Not (Me.GetReferralItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds GetReferralItemsCompletedEventArgs from the base class's results.
                RaiseEvent GetReferralItemsCompleted(Me, New GetReferralItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetReferralContacts", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtension()>  _
        Public Function GetReferralContacts(ByVal stateWicId As String) As String
            ' Sends one stateWicId as the single argument and blocks until the service answers.
            Dim results() As Object = Me.Invoke("GetReferralContacts", New Object() {stateWicId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetReferralContacts(ByVal stateWicId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Pair with EndGetReferralContacts using the IAsyncResult returned here.
            Return Me.BeginInvoke("GetReferralContacts", New Object() {stateWicId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetReferralContacts(ByVal asyncResult As System.IAsyncResult) As String
            ' Any fault from the GetReferralContacts call is rethrown here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetReferralContactsAsync(ByVal stateWicId As String)
            ' Forwards with Nothing as userState.
            Me.GetReferralContactsAsync(stateWicId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetReferralContactsAsync(ByVal stateWicId As String, ByVal userState As Object)
            ' First use creates and stores the completion delegate for GetReferralContacts.
            If (Me.GetReferralContactsOperationCompleted Is Nothing) Then
                Me.GetReferralContactsOperationCompleted = AddressOf Me.OnGetReferralContactsOperationCompleted
            End If
            ' Completion goes to OnGetReferralContactsOperationCompleted.
            Me.InvokeAsync("GetReferralContacts", New Object() {stateWicId}, Me.GetReferralContactsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetReferralContactsOperationCompleted(ByVal arg As Object)
            ' No GetReferralContactsCompleted handler means the result is dropped.
            If (Not (Me.GetReferralContactsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds GetReferralContactsCompletedEventArgs from the base class's results.
                RaiseEvent GetReferralContactsCompleted(Me, New GetReferralContactsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtension()>  _
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetOtherReferralContacts", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetOtherReferralContacts(ByVal stateWicId As String) As String
            ' Same argument shape as GetReferralContacts; only the operation name differs, and
            ' that name selects the SOAP action sent.
            Dim results() As Object = Me.Invoke("GetOtherReferralContacts", New Object() {stateWicId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetOtherReferralContacts(ByVal stateWicId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Pair with EndGetOtherReferralContacts.
            Return Me.BeginInvoke("GetOtherReferralContacts", New Object() {stateWicId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetOtherReferralContacts(ByVal asyncResult As System.IAsyncResult) As String
            ' Any fault from the GetOtherReferralContacts call is rethrown here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetOtherReferralContactsAsync(ByVal stateWicId As String)
            ' Forwards with Nothing as userState.
            Me.GetOtherReferralContactsAsync(stateWicId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetOtherReferralContactsAsync(ByVal stateWicId As String, ByVal userState As Object)
            ' First use creates and stores the completion delegate for GetOtherReferralContacts.
            If (Me.GetOtherReferralContactsOperationCompleted Is Nothing) Then
                Me.GetOtherReferralContactsOperationCompleted = AddressOf Me.OnGetOtherReferralContactsOperationCompleted
            End If
            ' Completion goes to OnGetOtherReferralContactsOperationCompleted.
            Me.InvokeAsync("GetOtherReferralContacts", New Object() {stateWicId}, Me.GetOtherReferralContactsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetOtherReferralContactsOperationCompleted(ByVal arg As Object)
            ' No GetOtherReferralContactsCompleted handler means the result is dropped.
            If (Not (Me.GetOtherReferralContactsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds GetOtherReferralContactsCompletedEventArgs from the base class's results.
                RaiseEvent GetOtherReferralContactsCompleted(Me, New GetOtherReferralContactsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetInvestigationResults", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtension()>  _
        Public Function GetInvestigationResults(ByVal stateWicId As String) As String
            ' Sends one stateWicId and returns the service's string for it, or throws on a fault.
            Dim results() As Object = Me.Invoke("GetInvestigationResults", New Object() {stateWicId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetInvestigationResults(ByVal stateWicId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Pair with EndGetInvestigationResults.
            Return Me.BeginInvoke("GetInvestigationResults", New Object() {stateWicId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetInvestigationResults(ByVal asyncResult As System.IAsyncResult) As String
            ' Any fault from the GetInvestigationResults call is rethrown here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetInvestigationResultsAsync(ByVal stateWicId As String)
            ' Forwards with Nothing as userState.
            Me.GetInvestigationResultsAsync(stateWicId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetInvestigationResultsAsync(ByVal stateWicId As String, ByVal userState As Object)
            ' First use creates and stores the completion delegate for GetInvestigationResults.
            If (Me.GetInvestigationResultsOperationCompleted Is Nothing) Then
                Me.GetInvestigationResultsOperationCompleted = AddressOf Me.OnGetInvestigationResultsOperationCompleted
            End If
            ' Completion goes to OnGetInvestigationResultsOperationCompleted.
            Me.InvokeAsync("GetInvestigationResults", New Object() {stateWicId}, Me.GetInvestigationResultsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetInvestigationResultsOperationCompleted(ByVal arg As Object)
            ' No GetInvestigationResultsCompleted handler means the result is dropped.
            If (Not (Me.GetInvestigationResultsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds GetInvestigationResultsCompletedEventArgs from the base class's results.
                RaiseEvent GetInvestigationResultsCompleted(Me, New GetInvestigationResultsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtension()>  _
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveInvestigationCode", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveInvestigationCode(ByVal StateWicId1 As String, ByVal StateWicId2 As String, ByVal InvestigationCode As String) As String
            ' The three values are sent by position as StateWicId1, StateWicId2,
            ' InvestigationCode. Swapping the two ids here would send each under the other's
            ' parameter name.
            Dim results() As Object = Me.Invoke("SaveInvestigationCode", New Object() {StateWicId1, StateWicId2, InvestigationCode})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveInvestigationCode(ByVal StateWicId1 As String, ByVal StateWicId2 As String, ByVal InvestigationCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The argument order must match the blocking call exactly.
            Return Me.BeginInvoke("SaveInvestigationCode", New Object() {StateWicId1, StateWicId2, InvestigationCode}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveInvestigationCode(ByVal asyncResult As System.IAsyncResult) As String
            ' Any fault from the SaveInvestigationCode call is rethrown here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveInvestigationCodeAsync(ByVal StateWicId1 As String, ByVal StateWicId2 As String, ByVal InvestigationCode As String)
            ' Forwards all three values with Nothing as userState.
            Me.SaveInvestigationCodeAsync(StateWicId1, StateWicId2, InvestigationCode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveInvestigationCodeAsync(ByVal StateWicId1 As String, ByVal StateWicId2 As String, ByVal InvestigationCode As String, ByVal userState As Object)
            ' First use creates and stores the completion delegate for SaveInvestigationCode.
            If (Me.SaveInvestigationCodeOperationCompleted Is Nothing) Then
                Me.SaveInvestigationCodeOperationCompleted = AddressOf Me.OnSaveInvestigationCodeOperationCompleted
            End If
            ' Sends the three values in declaration order; completion goes to
            ' OnSaveInvestigationCodeOperationCompleted.
            Me.InvokeAsync("SaveInvestigationCode", New Object() {StateWicId1, StateWicId2, InvestigationCode}, Me.SaveInvestigationCodeOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveInvestigationCodeOperationCompleted(ByVal arg As Object)
            ' No SaveInvestigationCodeCompleted handler means the save's outcome, including any
            ' error, is dropped.
            If (Not (Me.SaveInvestigationCodeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds SaveInvestigationCodeCompletedEventArgs from the base class's results.
                RaiseEvent SaveInvestigationCodeCompleted(Me, New SaveInvestigationCodeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetDelayedBloodWorkListItems", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtension()>  _
        Public Function GetDelayedBloodWorkListItems(ByVal selectedAgencyId As String, ByVal selectedClinicIds() As String) As String
            ' Mixes a scalar and an array: element 0 is the agency id and element 1 is the whole
            ' clinic-id array. For example, an agency and three clinics give an argument array of
            ' length 2.
            Dim results() As Object = Me.Invoke("GetDelayedBloodWorkListItems", New Object() {selectedAgencyId, selectedClinicIds})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetDelayedBloodWorkListItems(ByVal selectedAgencyId As String, ByVal selectedClinicIds() As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same two-element argument array as the blocking call; pair it with
            ' EndGetDelayedBloodWorkListItems.
            Return Me.BeginInvoke("GetDelayedBloodWorkListItems", New Object() {selectedAgencyId, selectedClinicIds}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetDelayedBloodWorkListItems(ByVal asyncResult As System.IAsyncResult) As String
            ' Any fault from the GetDelayedBloodWorkListItems call is rethrown here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetDelayedBloodWorkListItemsAsync(ByVal selectedAgencyId As String, ByVal selectedClinicIds() As String)
            ' Forwards the agency id and the clinic-id array unchanged, with Nothing as userState.
            Me.GetDelayedBloodWorkListItemsAsync(selectedAgencyId, selectedClinicIds, Nothing)
        End Sub
        
    End Class
    
End Namespace
