' Client-side SOAP proxy calls for financial accounts, natural accounts, fund financial accounts
' and journals, each a thin wrapper over the SoapHttpClientProtocol base that sends one named
' web-method call and casts the first value returned. An operation comes in up to three shapes: a
' blocking call through Invoke, a Begin/End pair through BeginInvoke and EndInvoke, and an
' event-based Async call through InvokeAsync. An Async call's completion runs a private
' On...Completed handler, which wraps the outcome in event args and raises the matching Completed
' event. The string passed to the base calls must name the attributed synchronous method, because
' the base class reads the SOAP action, namespaces and extension attributes from the method of
' that name, so all shapes share its settings. Account and journal data travel as XML text in
' plain strings, and this proxy never parses them.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace FinancialServices
    
    Partial Public Class FinancialServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Overloads Sub GetDistinctFinancialYearsAsync(ByVal userState As Object)
            ' The callback field starts as Nothing and is set to a delegate for the private
            ' handler the first time this call is made. Later calls, overlapping ones included,
            ' reuse that one delegate, which works because per-call data travels in the event args
            ' and not in the delegate.
            If (Me.GetDistinctFinancialYearsOperationCompleted Is Nothing) Then
                Me.GetDistinctFinancialYearsOperationCompleted = AddressOf Me.OnGetDistinctFinancialYearsOperationCompleted
            End If
            ' New Object(-1) {} is an array with upper bound -1, which means zero elements, since
            ' this web method takes no parameters. InvokeAsync returns at once and later calls the
            ' callback through the synchronization context captured here, so a UI caller gets its
            ' completion on the UI thread. userState comes back in the event args and is also the
            ' key that CancelAsync takes.
            Me.InvokeAsync("GetDistinctFinancialYears", New Object(-1) {}, Me.GetDistinctFinancialYearsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the async call ends. Not binds looser than Is, so the test reads "the backing
        ''' field is not Nothing". VB keeps an event's subscribed handlers in a hidden field named
        ''' after the event plus Event. With no subscriber the outcome is dropped, errors included.
        ''' </summary>
        Private Sub OnGetDistinctFinancialYearsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetDistinctFinancialYearsCompletedEvent) Is Nothing) Then
                ' The cast holds because InvokeAsync hands this event-args type to the completion
                ' callback.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed on unchanged. A server fault
                ' or transport failure appears in Error here rather than being thrown.
                RaiseEvent GetDistinctFinancialYearsCompleted(Me, New GetDistinctFinancialYearsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FinancialServices/GetAllFinancialAccounts", RequestNamespace:="http://tempuri.org/Wic.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Wic.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAllFinancialAccounts() As String
            ' Blocks until the response arrives. "GetAllFinancialAccounts" must match this
            ' method's name because the base class finds the SOAP action, the RequestNamespace and
            ' ResponseNamespace, and the CompressionSoapExtensionAttribute on the method of that
            ' name. A SOAP fault is thrown as an exception, not returned.
            Dim results() As Object = Me.Invoke("GetAllFinancialAccounts", New Object(-1) {})
            ' results lists the return value first and any ByRef or out values after it. This
            ' operation has none of those, so element 0 is the whole answer, a string produced by
            ' the server.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetAllFinancialAccounts(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same call without blocking and uses the settings of the synchronous
            ' method found by name. The caller must pass the returned IAsyncResult to
            ' EndGetAllFinancialAccounts to collect the value.
            Return Me.BeginInvoke("GetAllFinancialAccounts", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetAllFinancialAccounts(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits if the call is still running and rethrows any fault it met, so
            ' errors from the Begin call surface here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetAllFinancialAccountsAsync()
            ' Passing Nothing as userState leaves the completion event with no caller state to
            ' tell overlapping calls apart. Use the other overload when that matters.
            Me.GetAllFinancialAccountsAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetAllFinancialAccountsAsync(ByVal userState As Object)
            ' The handler delegate is created only once and kept in the field for later calls.
            If (Me.GetAllFinancialAccountsOperationCompleted Is Nothing) Then
                Me.GetAllFinancialAccountsOperationCompleted = AddressOf Me.OnGetAllFinancialAccountsOperationCompleted
            End If
            ' The empty argument array matches the parameterless web method. The cached callback
            ' routes completion to OnGetAllFinancialAccountsOperationCompleted.
            Me.InvokeAsync("GetAllFinancialAccounts", New Object(-1) {}, Me.GetAllFinancialAccountsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAllFinancialAccountsOperationCompleted(ByVal arg As Object)
            ' Nothing is raised, and any error is lost, unless a handler is attached to
            ' GetAllFinancialAccountsCompleted before the response arrives.
            If (Not (Me.GetAllFinancialAccountsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results is passed on so the event args can expose the returned string. Error and
                ' Cancelled say whether that value can be read.
                RaiseEvent GetAllFinancialAccountsCompleted(Me, New GetAllFinancialAccountsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FinancialServices/SaveFinancialAccount", RequestNamespace:="http://tempuri.org/Wic.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Wic.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveFinancialAccount(ByVal financialAccountXml As String, ByVal fundFinancialAccountsXml As String) As String
            ' The two XML strings go in parameter order. With the Wrapped, Literal style each is
            ' sent as a child element named after its parameter, financialAccountXml and then
            ' fundFinancialAccountsXml, so reordering the array or renaming a parameter changes
            ' what the server receives.
            Dim results() As Object = Me.Invoke("SaveFinancialAccount", New Object() {financialAccountXml, fundFinancialAccountsXml})
            ' Element 0 is the server's string reply to the save.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveFinancialAccount(ByVal financialAccountXml As String, ByVal fundFinancialAccountsXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The array must list the same values in the same order as SaveFinancialAccount, since
            ' that method's signature describes the message that is sent.
            Return Me.BeginInvoke("SaveFinancialAccount", New Object() {financialAccountXml, fundFinancialAccountsXml}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveFinancialAccount(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any fault from the save started by BeginSaveFinancialAccount, then returns
            ' its string reply.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveFinancialAccountAsync(ByVal financialAccountXml As String, ByVal fundFinancialAccountsXml As String)
            ' Forwards with no caller state, so handlers see UserState as Nothing.
            Me.SaveFinancialAccountAsync(financialAccountXml, fundFinancialAccountsXml, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveFinancialAccountAsync(ByVal financialAccountXml As String, ByVal fundFinancialAccountsXml As String, ByVal userState As Object)
            ' Filled on the first async save and reused afterwards.
            If (Me.SaveFinancialAccountOperationCompleted Is Nothing) Then
                Me.SaveFinancialAccountOperationCompleted = AddressOf Me.OnSaveFinancialAccountOperationCompleted
            End If
            ' Carries both XML strings in the same order as the synchronous method, and userState
            ' through to the completion args.
            Me.InvokeAsync("SaveFinancialAccount", New Object() {financialAccountXml, fundFinancialAccountsXml}, Me.SaveFinancialAccountOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveFinancialAccountOperationCompleted(ByVal arg As Object)
            ' Without a subscriber to SaveFinancialAccountCompleted the save's outcome, including
            ' a failure, goes unreported.
            If (Not (Me.SaveFinancialAccountCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the returned string and status in SaveFinancialAccountCompletedEventArgs
                ' for the subscribers.
                RaiseEvent SaveFinancialAccountCompleted(Me, New SaveFinancialAccountCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FinancialServices/IsFinancialAccountInUse", RequestNamespace:="http://tempuri.org/Wic.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Wic.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IsFinancialAccountInUse(ByVal selectedFinancialAccountId As Integer) As Boolean
            ' The Integer id is boxed into the argument array and serialized as the
            ' selectedFinancialAccountId element, so the parameter name is part of the message.
            Dim results() As Object = Me.Invoke("IsFinancialAccountInUse", New Object() {selectedFinancialAccountId})
            ' results(0) is the boxed Boolean read from the response, and CType unboxes it.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Function BeginIsFinancialAccountInUse(ByVal selectedFinancialAccountId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same argument array as the blocking call. Finish it with EndIsFinancialAccountInUse.
            Return Me.BeginInvoke("IsFinancialAccountInUse", New Object() {selectedFinancialAccountId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndIsFinancialAccountInUse(ByVal asyncResult As System.IAsyncResult) As Boolean
            ' Returns the Boolean answer after rethrowing any fault raised while the call ran.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub IsFinancialAccountInUseAsync(ByVal selectedFinancialAccountId As Integer)
            ' Forwards with Nothing as userState.
            Me.IsFinancialAccountInUseAsync(selectedFinancialAccountId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub IsFinancialAccountInUseAsync(ByVal selectedFinancialAccountId As Integer, ByVal userState As Object)
            ' Creates the completion delegate only on the first async check.
            If (Me.IsFinancialAccountInUseOperationCompleted Is Nothing) Then
                Me.IsFinancialAccountInUseOperationCompleted = AddressOf Me.OnIsFinancialAccountInUseOperationCompleted
            End If
            ' The id travels as the only argument. The answer arrives later through
            ' IsFinancialAccountInUseCompleted.
            Me.InvokeAsync("IsFinancialAccountInUse", New Object() {selectedFinancialAccountId}, Me.IsFinancialAccountInUseOperationCompleted, userState)
        End Sub
        
        Private Sub OnIsFinancialAccountInUseOperationCompleted(ByVal arg As Object)
            ' Raises nothing when no handler is subscribed.
            If (Not (Me.IsFinancialAccountInUseCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results is passed through so the args can expose the Boolean answer.
                RaiseEvent IsFinancialAccountInUseCompleted(Me, New IsFinancialAccountInUseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FinancialServices/DeleteFinancialAccount", RequestNamespace:="http://tempuri.org/Wic.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Wic.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub DeleteFinancialAccount(ByVal financialAccountXml As String)
            ' Invoke's result array is ignored because the web method returns nothing. Only a
            ' thrown fault tells the caller the delete failed.
            Me.Invoke("DeleteFinancialAccount", New Object() {financialAccountXml})
        End Sub
        
        '''<remarks/>
        Public Function BeginDeleteFinancialAccount(ByVal financialAccountXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the delete without blocking. The XML string is the only argument.
            Return Me.BeginInvoke("DeleteFinancialAccount", New Object() {financialAccountXml}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Sub EndDeleteFinancialAccount(ByVal asyncResult As System.IAsyncResult)
            ' EndInvoke is still needed to finish the call and to rethrow any fault, even though
            ' no value comes back.
            Me.EndInvoke(asyncResult)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteFinancialAccountAsync(ByVal financialAccountXml As String)
            ' Forwards with Nothing as userState.
            Me.DeleteFinancialAccountAsync(financialAccountXml, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteFinancialAccountAsync(ByVal financialAccountXml As String, ByVal userState As Object)
            ' Builds the completion delegate once and keeps it for later deletes.
            If (Me.DeleteFinancialAccountOperationCompleted Is Nothing) Then
                Me.DeleteFinancialAccountOperationCompleted = AddressOf Me.OnDeleteFinancialAccountOperationCompleted
            End If
            ' Completion is routed to OnDeleteFinancialAccountOperationCompleted, and userState is
            ' returned in the args.
            Me.InvokeAsync("DeleteFinancialAccount", New Object() {financialAccountXml}, Me.DeleteFinancialAccountOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteFinancialAccountOperationCompleted(ByVal arg As Object)
            ' A failed delete is only seen if a handler is attached to
            ' DeleteFinancialAccountCompleted.
            If (Not (Me.DeleteFinancialAccountCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Plain AsyncCompletedEventArgs, without Results, because the delete returns no
                ' value. Success shows only as Error being Nothing and Cancelled being False.
                RaiseEvent DeleteFinancialAccountCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FinancialServices/GetAllNaturalAccounts", RequestNamespace:="http://tempuri.org/Wic.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Wic.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAllNaturalAccounts() As String
            ' Parameterless call, so the argument array is empty. The settings come from this
            ' method's attributes, found by the name "GetAllNaturalAccounts".
            Dim results() As Object = Me.Invoke("GetAllNaturalAccounts", New Object(-1) {})
            ' Element 0 is the string the server returns for the natural accounts.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetAllNaturalAccounts(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form. Pair it with EndGetAllNaturalAccounts.
            Return Me.BeginInvoke("GetAllNaturalAccounts", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetAllNaturalAccounts(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits if needed, rethrows any fault, and returns the same string the blocking call
            ' would.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetAllNaturalAccountsAsync()
            ' Forwards with no caller state.
            Me.GetAllNaturalAccountsAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetAllNaturalAccountsAsync(ByVal userState As Object)
            ' The delegate is created once per proxy instance and reused.
            If (Me.GetAllNaturalAccountsOperationCompleted Is Nothing) Then
                Me.GetAllNaturalAccountsOperationCompleted = AddressOf Me.OnGetAllNaturalAccountsOperationCompleted
            End If
            ' Empty argument array, cached callback, and the caller's userState carried to the
            ' completion args.
            Me.InvokeAsync("GetAllNaturalAccounts", New Object(-1) {}, Me.GetAllNaturalAccountsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAllNaturalAccountsOperationCompleted(ByVal arg As Object)
            ' No subscriber means the result is discarded.
            If (Not (Me.GetAllNaturalAccountsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' GetAllNaturalAccountsCompletedEventArgs receives Results so it can expose the
                ' returned string.
                RaiseEvent GetAllNaturalAccountsCompleted(Me, New GetAllNaturalAccountsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FinancialServices/SaveNaturalAccount", RequestNamespace:="http://tempuri.org/Wic.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Wic.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveNaturalAccount(ByVal naturalAccountXml As String) As String
            ' naturalAccountXml is sent as the single wrapped element of that name.
            Dim results() As Object = Me.Invoke("SaveNaturalAccount", New Object() {naturalAccountXml})
            ' Returns the server's string reply to the save.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveNaturalAccount(ByVal naturalAccountXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The argument array mirrors SaveNaturalAccount's one parameter.
            Return Me.BeginInvoke("SaveNaturalAccount", New Object() {naturalAccountXml}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveNaturalAccount(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any fault, then returns element 0 as the reply string.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveNaturalAccountAsync(ByVal naturalAccountXml As String)
            ' Forwards with Nothing as userState.
            Me.SaveNaturalAccountAsync(naturalAccountXml, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveNaturalAccountAsync(ByVal naturalAccountXml As String, ByVal userState As Object)
            ' The completion delegate is made on first use only.
            If (Me.SaveNaturalAccountOperationCompleted Is Nothing) Then
                Me.SaveNaturalAccountOperationCompleted = AddressOf Me.OnSaveNaturalAccountOperationCompleted
            End If
            ' The XML goes as the only argument, and completion is reported through
            ' SaveNaturalAccountCompleted.
            Me.InvokeAsync("SaveNaturalAccount", New Object() {naturalAccountXml}, Me.SaveNaturalAccountOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveNaturalAccountOperationCompleted(ByVal arg As Object)
            ' Outcome is dropped if nobody subscribed.
            If (Not (Me.SaveNaturalAccountCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes Results on so the args can expose the reply string.
                RaiseEvent SaveNaturalAccountCompleted(Me, New SaveNaturalAccountCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FinancialServices/IsNaturalAccountInUse", RequestNamespace:="http://tempuri.org/Wic.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Wic.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function IsNaturalAccountInUse(ByVal naturalAccountId As Integer) As Boolean
            ' The two attributes are listed in the reverse order from most operations. Attribute
            ' order has no effect, so this call is set up like the others.
            Dim results() As Object = Me.Invoke("IsNaturalAccountInUse", New Object() {naturalAccountId})
            ' Unboxes the Boolean answer from the first result slot.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Function BeginIsNaturalAccountInUse(ByVal naturalAccountId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking check for the same id. Finish it with EndIsNaturalAccountInUse.
            Return Me.BeginInvoke("IsNaturalAccountInUse", New Object() {naturalAccountId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndIsNaturalAccountInUse(ByVal asyncResult As System.IAsyncResult) As Boolean
            ' Returns the Boolean after rethrowing any fault raised during the call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub IsNaturalAccountInUseAsync(ByVal naturalAccountId As Integer)
            ' Forwards with no caller state.
            Me.IsNaturalAccountInUseAsync(naturalAccountId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub IsNaturalAccountInUseAsync(ByVal naturalAccountId As Integer, ByVal userState As Object)
            ' Builds the handler delegate on the first async check only.
            If (Me.IsNaturalAccountInUseOperationCompleted Is Nothing) Then
                Me.IsNaturalAccountInUseOperationCompleted = AddressOf Me.OnIsNaturalAccountInUseOperationCompleted
            End If
            ' The id is boxed into a one-element array, like the blocking call.
            Me.InvokeAsync("IsNaturalAccountInUse", New Object() {naturalAccountId}, Me.IsNaturalAccountInUseOperationCompleted, userState)
        End Sub
        
        Private Sub OnIsNaturalAccountInUseOperationCompleted(ByVal arg As Object)
            ' Raises nothing unless IsNaturalAccountInUseCompleted has a subscriber.
            If (Not (Me.IsNaturalAccountInUseCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results carries the Boolean answer into the args.
                RaiseEvent IsNaturalAccountInUseCompleted(Me, New IsNaturalAccountInUseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FinancialServices/DeleteNaturalAccount", RequestNamespace:="http://tempuri.org/Wic.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Wic.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Sub DeleteNaturalAccount(ByVal naturalAccountXml As String)
            ' The returned array is discarded since the web method has no return value. A fault
            ' surfaces as an exception.
            Me.Invoke("DeleteNaturalAccount", New Object() {naturalAccountXml})
        End Sub
        
        '''<remarks/>
        Public Function BeginDeleteNaturalAccount(ByVal naturalAccountXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the delete asynchronously with the XML string as its only argument.
            Return Me.BeginInvoke("DeleteNaturalAccount", New Object() {naturalAccountXml}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Sub EndDeleteNaturalAccount(ByVal asyncResult As System.IAsyncResult)
            ' Must still be called to complete the call and to rethrow any fault, though nothing
            ' is returned.
            Me.EndInvoke(asyncResult)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteNaturalAccountAsync(ByVal naturalAccountXml As String)
            ' Forwards with Nothing as userState.
            Me.DeleteNaturalAccountAsync(naturalAccountXml, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteNaturalAccountAsync(ByVal naturalAccountXml As String, ByVal userState As Object)
            ' Creates the completion delegate once.
            If (Me.DeleteNaturalAccountOperationCompleted Is Nothing) Then
                Me.DeleteNaturalAccountOperationCompleted = AddressOf Me.OnDeleteNaturalAccountOperationCompleted
            End If
            ' Completion goes to OnDeleteNaturalAccountOperationCompleted via the cached callback.
            Me.InvokeAsync("DeleteNaturalAccount", New Object() {naturalAccountXml}, Me.DeleteNaturalAccountOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteNaturalAccountOperationCompleted(ByVal arg As Object)
            ' With no subscriber, even a failed delete is not reported.
            If (Not (Me.DeleteNaturalAccountCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Uses AsyncCompletedEventArgs with no Results because the delete returns no
                ' value. Check Error and Cancelled.
                RaiseEvent DeleteNaturalAccountCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FinancialServices/GetFundFinancialAccounts", RequestNamespace:="http://tempuri.org/Wic.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Wic.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFundFinancialAccounts(ByVal financialAccountId As Integer) As String
            ' financialAccountId is sent as the one wrapped element. The reply string holds the
            ' fund links for that account.
            Dim results() As Object = Me.Invoke("GetFundFinancialAccounts", New Object() {financialAccountId})
            ' Element 0 is the returned string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetFundFinancialAccounts(ByVal financialAccountId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same single-argument array as the blocking call.
            Return Me.BeginInvoke("GetFundFinancialAccounts", New Object() {financialAccountId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetFundFinancialAccounts(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any fault, then returns the reply string.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetFundFinancialAccountsAsync(ByVal financialAccountId As Integer)
            ' Forwards with no caller state.
            Me.GetFundFinancialAccountsAsync(financialAccountId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetFundFinancialAccountsAsync(ByVal financialAccountId As Integer, ByVal userState As Object)
            ' Delegate made on first use and then reused.
            If (Me.GetFundFinancialAccountsOperationCompleted Is Nothing) Then
                Me.GetFundFinancialAccountsOperationCompleted = AddressOf Me.OnGetFundFinancialAccountsOperationCompleted
            End If
            ' The id is the only argument, and userState flows through to the completion args.
            Me.InvokeAsync("GetFundFinancialAccounts", New Object() {financialAccountId}, Me.GetFundFinancialAccountsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetFundFinancialAccountsOperationCompleted(ByVal arg As Object)
            ' Skips raising when no handler is attached.
            If (Not (Me.GetFundFinancialAccountsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes Results so the args can expose the returned string.
                RaiseEvent GetFundFinancialAccountsCompleted(Me, New GetFundFinancialAccountsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FinancialServices/GetJournalInfo", RequestNamespace:="http://tempuri.org/Wic.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Wic.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function GetJournalInfo(ByVal journalId As Integer) As String
            ' journalId is serialized as the single wrapped element of that name.
            Dim results() As Object = Me.Invoke("GetJournalInfo", New Object() {journalId})
            ' Returns the string at element 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetJournalInfo(ByVal journalId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form. Collect the value with EndGetJournalInfo.
            Return Me.BeginInvoke("GetJournalInfo", New Object() {journalId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetJournalInfo(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits if needed and rethrows any fault before returning the string.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetJournalInfoAsync(ByVal journalId As Integer)
            ' Forwards with Nothing as userState.
            Me.GetJournalInfoAsync(journalId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetJournalInfoAsync(ByVal journalId As Integer, ByVal userState As Object)
            ' The handler delegate is created only on the first async call.
            If (Me.GetJournalInfoOperationCompleted Is Nothing) Then
                Me.GetJournalInfoOperationCompleted = AddressOf Me.OnGetJournalInfoOperationCompleted
            End If
            ' The id travels alone in the argument array, and the answer arrives through
            ' GetJournalInfoCompleted.
            Me.InvokeAsync("GetJournalInfo", New Object() {journalId}, Me.GetJournalInfoOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetJournalInfoOperationCompleted(ByVal arg As Object)
            ' Nothing is raised when there is no subscriber.
            If (Not (Me.GetJournalInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results carries the returned string into GetJournalInfoCompletedEventArgs.
                RaiseEvent GetJournalInfoCompleted(Me, New GetJournalInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FinancialServices/SaveJournal", RequestNamespace:="http://tempuri.org/Wic.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Wic.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveJournal(ByVal journalXml As String) As String
            ' journalXml is sent as the single wrapped element of that name.
            Dim results() As Object = Me.Invoke("SaveJournal", New Object() {journalXml})
            ' Returns the server's string reply for the saved journal.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveJournal(ByVal journalXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Argument array matches SaveJournal's one parameter. Finish with EndSaveJournal.
            Return Me.BeginInvoke("SaveJournal", New Object() {journalXml}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveJournal(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any fault from the save, then returns element 0.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveJournalAsync(ByVal journalXml As String)
            ' Forwards with no caller state.
            Me.SaveJournalAsync(journalXml, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveJournalAsync(ByVal journalXml As String, ByVal userState As Object)
            ' The callback for OnSaveJournalOperationCompleted is built on first use and kept.
            If (Me.SaveJournalOperationCompleted Is Nothing) Then
                Me.SaveJournalOperationCompleted = AddressOf Me.OnSaveJournalOperationCompleted
            End If
            ' The journal XML is the only argument, and userState is carried through to the
            ' completion.
            Me.InvokeAsync("SaveJournal", New Object() {journalXml}, Me.SaveJournalOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
