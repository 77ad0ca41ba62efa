' Wraps remote SOAP operations for journals, journal entries, fund financial accounts and
' balances, and rebate suppliers as client calls, and most of these calls return a single string.
' Operations are exposed in three styles: a blocking call through Invoke, a Begin/End pair through
' BeginInvoke and EndInvoke, and two event-based Async overloads through InvokeAsync. Every style
' passes the same operation name, so the blocking method's signature and SOAP attributes define
' the wire message for all of them. The event-based style keeps one lazily created callback field
' per operation. That field routes each completion to a private handler, which raises the matching
' Completed event only when a listener is attached.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace FinancialServices
    
    Partial Public Class FinancialServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion callback for the SaveJournal operation; it turns the raw completion data into
        ''' the typed SaveJournalCompleted event.
        ''' </summary>
        Private Sub OnSaveJournalOperationCompleted(ByVal arg As Object)
            ' SaveJournalCompletedEvent is the backing delegate Visual Basic creates for the
            ' SaveJournalCompleted event; it is Nothing while no handler is subscribed, and then
            ' the outcome is dropped without building any event args.
            If (Not (Me.SaveJournalCompletedEvent) Is Nothing) Then
                ' The cast relies on InvokeAsync handing its callback an InvokeCompletedEventArgs,
                ' which carries the results array, any error, the cancelled flag and the caller's
                ' user state.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' All four values are forwarded unchanged, so a failed or cancelled call still
                ' raises the event, and subscribers must check Error and Cancelled before reading
                ' a result.
                RaiseEvent SaveJournalCompleted(Me, New SaveJournalCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FinancialServices/SaveJournalEntry", RequestNamespace:="http://tempuri.org/Wic.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Wic.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function SaveJournalEntry(ByVal journalEntryXml As String) As String
            ' Invoke looks up the SOAP metadata by this method name, so the string must stay equal
            ' to the method's own name. The argument array is serialized by position against this
            ' method's parameter list, and a server fault surfaces here as an exception.
            Dim results() As Object = Me.Invoke("SaveJournalEntry", New Object() {journalEntryXml})
            ' Element 0 of the returned array is the operation's return value; CType passes a
            ' Nothing element through as Nothing rather than throwing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveJournalEntry(ByVal journalEntryXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the same request without blocking; callback runs when the response arrives,
            ' and asyncState is exposed on the returned IAsyncResult.
            Return Me.BeginInvoke("SaveJournalEntry", New Object() {journalEntryXml}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveJournalEntry(ByVal asyncResult As System.IAsyncResult) As String
            ' Must receive the IAsyncResult returned by BeginSaveJournalEntry; it waits if the
            ' call is still running and rethrows any failure from the request.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveJournalEntryAsync(ByVal journalEntryXml As String)
            ' Delegates to the full overload with Nothing as user state, so the completed event
            ' reports Nothing in UserState.
            Me.SaveJournalEntryAsync(journalEntryXml, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveJournalEntryAsync(ByVal journalEntryXml As String, ByVal userState As Object)
            ' The callback delegate is created on the first asynchronous call and then kept in the
            ' field, so every later call on this instance reuses it.
            If (Me.SaveJournalEntryOperationCompleted Is Nothing) Then
                Me.SaveJournalEntryOperationCompleted = AddressOf Me.OnSaveJournalEntryOperationCompleted
            End If
            ' Returns at once. When the call ends, the stored handler runs on the synchronization
            ' context captured here, and userState comes back unchanged so concurrent calls can be
            ' told apart or cancelled through CancelAsync.
            Me.InvokeAsync("SaveJournalEntry", New Object() {journalEntryXml}, Me.SaveJournalEntryOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the raw completion into SaveJournalEntryCompleted, whose args wrap the results
        ''' array so the returned string can be read from them.
        ''' </summary>
        Private Sub OnSaveJournalEntryOperationCompleted(ByVal arg As Object)
            ' With no subscriber nothing is raised and the response string is discarded.
            If (Not (Me.SaveJournalEntryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A failed call still raises the event, with Error set instead of a usable result.
                RaiseEvent SaveJournalEntryCompleted(Me, New SaveJournalEntryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FinancialServices/PostJournal", RequestNamespace:="http://tempuri.org/Wic.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Wic.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function PostJournal(ByVal journalInfoXml As String) As String
            ' journalInfoXml is the only request parameter; the name passed to Invoke must match
            ' this method so that PostJournal's SOAP attributes apply.
            Dim results() As Object = Me.Invoke("PostJournal", New Object() {journalInfoXml})
            ' The service's string is returned unchanged; nothing here parses or checks it.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginPostJournal(ByVal journalInfoXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Passing the name PostJournal makes this call reuse that method's metadata, so
            ' changing PostJournal's signature also changes the message sent here.
            Return Me.BeginInvoke("PostJournal", New Object() {journalInfoXml}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndPostJournal(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks while the request is still running; failures are thrown here rather than in
            ' the callback.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub PostJournalAsync(ByVal journalInfoXml As String)
            ' Convenience overload with no user state.
            Me.PostJournalAsync(journalInfoXml, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub PostJournalAsync(ByVal journalInfoXml As String, ByVal userState As Object)
            ' The Nothing check only matters for the first asynchronous PostJournal call on this
            ' instance; afterwards the same delegate is reused.
            If (Me.PostJournalOperationCompleted Is Nothing) Then
                Me.PostJournalOperationCompleted = AddressOf Me.OnPostJournalOperationCompleted
            End If
            ' The outcome arrives through PostJournalCompleted, not as a return value; a request
            ' failure shows up there as Error instead of being thrown here.
            Me.InvokeAsync("PostJournal", New Object() {journalInfoXml}, Me.PostJournalOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs after an InvokeAsync PostJournal call finishes and maps its completion onto the
        ''' typed PostJournalCompleted event.
        ''' </summary>
        Private Sub OnPostJournalOperationCompleted(ByVal arg As Object)
            ' Skips all work when no handler is attached to PostJournalCompleted.
            If (Not (Me.PostJournalCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results is handed to PostJournalCompletedEventArgs, which is where subscribers
                ' get the returned string.
                RaiseEvent PostJournalCompleted(Me, New PostJournalCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FinancialServices/DeleteJournal", RequestNamespace:="http://tempuri.org/Wic.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Wic.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Sub DeleteJournal(ByVal journalXml As String)
            ' The operation has no return value, so the array Invoke returns is ignored; success
            ' is signalled only by the absence of an exception.
            Me.Invoke("DeleteJournal", New Object() {journalXml})
        End Sub
        
        '''<remarks/>
        Public Function BeginDeleteJournal(ByVal journalXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the delete without blocking; there is no result to collect, but
            ' EndDeleteJournal still has to be called to learn whether the request failed.
            Return Me.BeginInvoke("DeleteJournal", New Object() {journalXml}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Sub EndDeleteJournal(ByVal asyncResult As System.IAsyncResult)
            ' EndInvoke's array is discarded; the call only waits for completion and rethrows a
            ' failure.
            Me.EndInvoke(asyncResult)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteJournalAsync(ByVal journalXml As String)
            ' Forwards to the two-argument overload with a Nothing user state.
            Me.DeleteJournalAsync(journalXml, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteJournalAsync(ByVal journalXml As String, ByVal userState As Object)
            ' Same lazy, one-time setup of the completion delegate as the other operations use.
            If (Me.DeleteJournalOperationCompleted Is Nothing) Then
                Me.DeleteJournalOperationCompleted = AddressOf Me.OnDeleteJournalOperationCompleted
            End If
            ' journalXml is the sole element of the parameter array, matching DeleteJournal's
            ' single parameter.
            Me.InvokeAsync("DeleteJournal", New Object() {journalXml}, Me.DeleteJournalOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Because DeleteJournal returns nothing, its completion uses the plain
        ''' AsyncCompletedEventArgs rather than an args type that carries a result.
        ''' </summary>
        Private Sub OnDeleteJournalOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteJournalCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Only Error, Cancelled and UserState are forwarded; invokeArgs.Results is never
                ' read for this operation.
                RaiseEvent DeleteJournalCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FinancialServices/DeleteJournalEntry", RequestNamespace:="http://tempuri.org/Wic.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Wic.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Sub DeleteJournalEntry(ByVal journalEntryXml As String)
            ' Like DeleteJournal this has no result, so only an exception tells the caller that
            ' the delete did not go through.
            Me.Invoke("DeleteJournalEntry", New Object() {journalEntryXml})
        End Sub
        
        '''<remarks/>
        Public Function BeginDeleteJournalEntry(ByVal journalEntryXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begins the entry delete asynchronously; pair it with EndDeleteJournalEntry to
            ' observe errors.
            Return Me.BeginInvoke("DeleteJournalEntry", New Object() {journalEntryXml}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Sub EndDeleteJournalEntry(ByVal asyncResult As System.IAsyncResult)
            ' Waits for the request and rethrows its failure; there is nothing to return.
            Me.EndInvoke(asyncResult)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteJournalEntryAsync(ByVal journalEntryXml As String)
            ' Overload without user state; the completed event then carries Nothing in UserState.
            Me.DeleteJournalEntryAsync(journalEntryXml, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteJournalEntryAsync(ByVal journalEntryXml As String, ByVal userState As Object)
            ' The field stays Nothing until the first DeleteJournalEntryAsync call on this
            ' instance assigns the handler.
            If (Me.DeleteJournalEntryOperationCompleted Is Nothing) Then
                Me.DeleteJournalEntryOperationCompleted = AddressOf Me.OnDeleteJournalEntryOperationCompleted
            End If
            ' The single journalEntryXml value goes out as the operation's only parameter.
            Me.InvokeAsync("DeleteJournalEntry", New Object() {journalEntryXml}, Me.DeleteJournalEntryOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Maps the finished entry delete onto DeleteJournalEntryCompleted.
        ''' </summary>
        Private Sub OnDeleteJournalEntryOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteJournalEntryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Uses AsyncCompletedEventArgs because there is no return value to expose;
                ' subscribers see only the error, cancellation flag and user state.
                RaiseEvent DeleteJournalEntryCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FinancialServices/GetAllFundFinancialAccounts", RequestNamespace:="http://tempuri.org/Wic.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Wic.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function GetAllFundFinancialAccounts() As String
            ' New Object(-1) {} is an empty array, since an upper bound of -1 gives zero elements;
            ' the operation takes no parameters, so the wrapped request element carries none.
            Dim results() As Object = Me.Invoke("GetAllFundFinancialAccounts", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetAllFundFinancialAccounts(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same empty parameter array as the blocking call; only callback and
            ' asyncState vary.
            Return Me.BeginInvoke("GetAllFundFinancialAccounts", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetAllFundFinancialAccounts(ByVal asyncResult As System.IAsyncResult) As String
            ' The string result is read from element 0 once the asynchronous request has finished.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetAllFundFinancialAccountsAsync()
            ' Differs from the overload below only by supplying Nothing as user state.
            Me.GetAllFundFinancialAccountsAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetAllFundFinancialAccountsAsync(ByVal userState As Object)
            ' Creates the completion delegate on first use and keeps it for later calls.
            If (Me.GetAllFundFinancialAccountsOperationCompleted Is Nothing) Then
                Me.GetAllFundFinancialAccountsOperationCompleted = AddressOf Me.OnGetAllFundFinancialAccountsOperationCompleted
            End If
            ' Sends the parameterless request; the result string is delivered through
            ' GetAllFundFinancialAccountsCompleted.
            Me.InvokeAsync("GetAllFundFinancialAccounts", New Object(-1) {}, Me.GetAllFundFinancialAccountsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback that turns the raw InvokeCompletedEventArgs into
        ''' GetAllFundFinancialAccountsCompleted.
        ''' </summary>
        Private Sub OnGetAllFundFinancialAccountsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAllFundFinancialAccountsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The results array travels inside GetAllFundFinancialAccountsCompletedEventArgs,
                ' where the returned string can be read by subscribers.
                RaiseEvent GetAllFundFinancialAccountsCompleted(Me, New GetAllFundFinancialAccountsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FinancialServices/SearchJournal", RequestNamespace:="http://tempuri.org/Wic.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Wic.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SearchJournal(ByVal transactionStartDate As Date, ByVal transactionEndDate As Date, ByVal journalId As Integer, ByVal accountingYear As Integer, ByVal accountingPeriod As Integer, ByVal journalTypeCode As String, ByVal fundId As Integer, ByVal financialAccountCode As Integer, ByVal naturalAccountCode As Integer, ByVal agencyId As String, ByVal journalStatusCode As String, ByVal valueTypeCode As String, ByVal createdBy As String) As String
            ' The 13 filter values are placed in exactly the order of the parameter list: for
            ' example, journalId is index 2, fundId index 6 and createdBy index 12. Invoke
            ' serializes them by position, so reordering one list without the other puts values
            ' under the wrong element names.
            Dim results() As Object = Me.Invoke("SearchJournal", New Object() {transactionStartDate, transactionEndDate, journalId, accountingYear, accountingPeriod, journalTypeCode, fundId, financialAccountCode, naturalAccountCode, agencyId, journalStatusCode, valueTypeCode, createdBy})
            ' Returns the search result string as the service sent it.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSearchJournal(ByVal transactionStartDate As Date, ByVal transactionEndDate As Date, ByVal journalId As Integer, ByVal accountingYear As Integer, ByVal accountingPeriod As Integer, ByVal journalTypeCode As String, ByVal fundId As Integer, ByVal financialAccountCode As Integer, ByVal naturalAccountCode As Integer, ByVal agencyId As String, ByVal journalStatusCode As String, ByVal valueTypeCode As String, ByVal createdBy As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Builds the same 13-element array as SearchJournal so the asynchronous message
            ' matches the blocking one; both arrays must be changed together when a filter is
            ' added.
            Return Me.BeginInvoke("SearchJournal", New Object() {transactionStartDate, transactionEndDate, journalId, accountingYear, accountingPeriod, journalTypeCode, fundId, financialAccountCode, naturalAccountCode, agencyId, journalStatusCode, valueTypeCode, createdBy}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSearchJournal(ByVal asyncResult As System.IAsyncResult) As String
            ' Collects the string result of a BeginSearchJournal call, rethrowing any failure.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SearchJournalAsync(ByVal transactionStartDate As Date, ByVal transactionEndDate As Date, ByVal journalId As Integer, ByVal accountingYear As Integer, ByVal accountingPeriod As Integer, ByVal journalTypeCode As String, ByVal fundId As Integer, ByVal financialAccountCode As Integer, ByVal naturalAccountCode As Integer, ByVal agencyId As String, ByVal journalStatusCode As String, ByVal valueTypeCode As String, ByVal createdBy As String)
            ' Passes all 13 filters through unchanged, plus Nothing as user state.
            Me.SearchJournalAsync(transactionStartDate, transactionEndDate, journalId, accountingYear, accountingPeriod, journalTypeCode, fundId, financialAccountCode, naturalAccountCode, agencyId, journalStatusCode, valueTypeCode, createdBy, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SearchJournalAsync(ByVal transactionStartDate As Date, ByVal transactionEndDate As Date, ByVal journalId As Integer, ByVal accountingYear As Integer, ByVal accountingPeriod As Integer, ByVal journalTypeCode As String, ByVal fundId As Integer, ByVal financialAccountCode As Integer, ByVal naturalAccountCode As Integer, ByVal agencyId As String, ByVal journalStatusCode As String, ByVal valueTypeCode As String, ByVal createdBy As String, ByVal userState As Object)
            ' One-time assignment of the SearchJournal completion handler.
            If (Me.SearchJournalOperationCompleted Is Nothing) Then
                Me.SearchJournalOperationCompleted = AddressOf Me.OnSearchJournalOperationCompleted
            End If
            ' The Date and Integer filters are value types, so each is always sent with some
            ' value; nothing in this client treats zero or a default Date as an absent filter.
            Me.InvokeAsync("SearchJournal", New Object() {transactionStartDate, transactionEndDate, journalId, accountingYear, accountingPeriod, journalTypeCode, fundId, financialAccountCode, naturalAccountCode, agencyId, journalStatusCode, valueTypeCode, createdBy}, Me.SearchJournalOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises SearchJournalCompleted when an asynchronous search finishes and someone is
        ''' listening.
        ''' </summary>
        Private Sub OnSearchJournalOperationCompleted(ByVal arg As Object)
            If (Not (Me.SearchJournalCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards results, error, cancellation and user state into
                ' SearchJournalCompletedEventArgs without inspecting them.
                RaiseEvent SearchJournalCompleted(Me, New SearchJournalCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FinancialServices/GetFinancialAccountBalances", RequestNamespace:="http://tempuri.org/Wic.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Wic.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function GetFinancialAccountBalances(ByVal fundId As Integer, ByVal financialAccountId As Integer, ByVal naturalAccountId As Integer, ByVal accountingYear As Integer, ByVal accoutingPeriod As Integer, ByVal valueTypeCode As String) As String
            ' Six values in parameter order, from fundId at index 0 to valueTypeCode at index 5.
            ' The parameter accoutingPeriod keeps its own spelling, and that parameter name is
            ' also the element name written into the wrapped request.
            Dim results() As Object = Me.Invoke("GetFinancialAccountBalances", New Object() {fundId, financialAccountId, naturalAccountId, accountingYear, accoutingPeriod, valueTypeCode})
            ' Element 0 is the balances string returned by the service.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetFinancialAccountBalances(ByVal fundId As Integer, ByVal financialAccountId As Integer, ByVal naturalAccountId As Integer, ByVal accountingYear As Integer, ByVal accoutingPeriod As Integer, ByVal valueTypeCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same six-element array as the blocking call, followed by the callback and state.
            Return Me.BeginInvoke("GetFinancialAccountBalances", New Object() {fundId, financialAccountId, naturalAccountId, accountingYear, accoutingPeriod, valueTypeCode}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetFinancialAccountBalances(ByVal asyncResult As System.IAsyncResult) As String
            ' Finishes a BeginGetFinancialAccountBalances call and returns its string, rethrowing
            ' errors.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetFinancialAccountBalancesAsync(ByVal fundId As Integer, ByVal financialAccountId As Integer, ByVal naturalAccountId As Integer, ByVal accountingYear As Integer, ByVal accoutingPeriod As Integer, ByVal valueTypeCode As String)
            ' Adds a Nothing user state and defers to the full overload.
            Me.GetFinancialAccountBalancesAsync(fundId, financialAccountId, naturalAccountId, accountingYear, accoutingPeriod, valueTypeCode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetFinancialAccountBalancesAsync(ByVal fundId As Integer, ByVal financialAccountId As Integer, ByVal naturalAccountId As Integer, ByVal accountingYear As Integer, ByVal accoutingPeriod As Integer, ByVal valueTypeCode As String, ByVal userState As Object)
            ' The handler delegate is assigned once per instance and then reused.
            If (Me.GetFinancialAccountBalancesOperationCompleted Is Nothing) Then
                Me.GetFinancialAccountBalancesOperationCompleted = AddressOf Me.OnGetFinancialAccountBalancesOperationCompleted
            End If
            ' Completion is reported through GetFinancialAccountBalancesCompleted rather than a
            ' return value.
            Me.InvokeAsync("GetFinancialAccountBalances", New Object() {fundId, financialAccountId, naturalAccountId, accountingYear, accoutingPeriod, valueTypeCode}, Me.GetFinancialAccountBalancesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for the balances request.
        ''' </summary>
        Private Sub OnGetFinancialAccountBalancesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetFinancialAccountBalancesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Skipped entirely when no listener is attached, so an unobserved failure leaves
                ' no trace.
                RaiseEvent GetFinancialAccountBalancesCompleted(Me, New GetFinancialAccountBalancesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FinancialServices/IsJournalEntriesExistsForFund", RequestNamespace:="http://tempuri.org/Wic.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Wic.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IsJournalEntriesExistsForFund(ByVal selectedFundId As Integer) As Boolean
            ' Sends one integer fund identifier and expects a Boolean back instead of a string.
            Dim results() As Object = Me.Invoke("IsJournalEntriesExistsForFund", New Object() {selectedFundId})
            ' Under Visual Basic conversion rules CType turns a Nothing element into False, so a
            ' missing value reads as False.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Function BeginIsJournalEntriesExistsForFund(ByVal selectedFundId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Asynchronous start of the same check; the Boolean is collected by
            ' EndIsJournalEntriesExistsForFund.
            Return Me.BeginInvoke("IsJournalEntriesExistsForFund", New Object() {selectedFundId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndIsJournalEntriesExistsForFund(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same Boolean conversion as the blocking call, with Nothing giving False.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub IsJournalEntriesExistsForFundAsync(ByVal selectedFundId As Integer)
            ' Overload without user state.
            Me.IsJournalEntriesExistsForFundAsync(selectedFundId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub IsJournalEntriesExistsForFundAsync(ByVal selectedFundId As Integer, ByVal userState As Object)
            ' Lazily binds the completion handler the first time this asynchronous check runs.
            If (Me.IsJournalEntriesExistsForFundOperationCompleted Is Nothing) Then
                Me.IsJournalEntriesExistsForFundOperationCompleted = AddressOf Me.OnIsJournalEntriesExistsForFundOperationCompleted
            End If
            ' selectedFundId is the only parameter; the answer arrives through
            ' IsJournalEntriesExistsForFundCompleted.
            Me.InvokeAsync("IsJournalEntriesExistsForFund", New Object() {selectedFundId}, Me.IsJournalEntriesExistsForFundOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the finished check into IsJournalEntriesExistsForFundCompleted for any
        ''' subscribers.
        ''' </summary>
        Private Sub OnIsJournalEntriesExistsForFundOperationCompleted(ByVal arg As Object)
            If (Not (Me.IsJournalEntriesExistsForFundCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Boolean stays inside the results array that is passed to the event args.
                RaiseEvent IsJournalEntriesExistsForFundCompleted(Me, New IsJournalEntriesExistsForFundCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FinancialServices/SaveRebateSupplier", RequestNamespace:="http://tempuri.org/Wic.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Wic.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function SaveRebateSupplier(ByVal rebateSupplier As String) As String
            ' Sends a single string parameter and returns the service's string reply.
            Dim results() As Object = Me.Invoke("SaveRebateSupplier", New Object() {rebateSupplier})
            ' The reply string is returned without interpretation.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveRebateSupplier(ByVal rebateSupplier As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking start of the save; EndSaveRebateSupplier yields the same string as the
            ' blocking call.
            Return Me.BeginInvoke("SaveRebateSupplier", New Object() {rebateSupplier}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveRebateSupplier(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for the save to finish and returns element 0, rethrowing a failure.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveRebateSupplierAsync(ByVal rebateSupplier As String)
            ' Forwards with a Nothing user state.
            Me.SaveRebateSupplierAsync(rebateSupplier, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveRebateSupplierAsync(ByVal rebateSupplier As String, ByVal userState As Object)
            ' Ensures the completion delegate exists before the first asynchronous save.
            If (Me.SaveRebateSupplierOperationCompleted Is Nothing) Then
                Me.SaveRebateSupplierOperationCompleted = AddressOf Me.OnSaveRebateSupplierOperationCompleted
            End If
            ' rebateSupplier is sent as the operation's single parameter; the reply comes back
            ' through SaveRebateSupplierCompleted.
            Me.InvokeAsync("SaveRebateSupplier", New Object() {rebateSupplier}, Me.SaveRebateSupplierOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for SaveRebateSupplierAsync.
        ''' </summary>
        Private Sub OnSaveRebateSupplierOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveRebateSupplierCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The reply string is carried inside SaveRebateSupplierCompletedEventArgs together
                ' with error, cancellation and user state.
                RaiseEvent SaveRebateSupplierCompleted(Me, New SaveRebateSupplierCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FinancialServices/DeleteRebateSupplier", RequestNamespace:="http://tempuri.org/Wic.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Wic.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Sub DeleteRebateSupplier(ByVal supplierId As Integer)
            ' The supplier is identified by an integer alone, and as with the other deletes the
            ' absence of an exception is the only success signal.
            Me.Invoke("DeleteRebateSupplier", New Object() {supplierId})
        End Sub
        
        '''<remarks/>
        Public Function BeginDeleteRebateSupplier(ByVal supplierId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the supplier delete without blocking; call EndDeleteRebateSupplier to observe
            ' errors.
            Return Me.BeginInvoke("DeleteRebateSupplier", New Object() {supplierId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Sub EndDeleteRebateSupplier(ByVal asyncResult As System.IAsyncResult)
            ' Completes the call and rethrows a failure, discarding the empty result array.
            Me.EndInvoke(asyncResult)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteRebateSupplierAsync(ByVal supplierId As Integer)
            ' Supplies Nothing as user state.
            Me.DeleteRebateSupplierAsync(supplierId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteRebateSupplierAsync(ByVal supplierId As Integer, ByVal userState As Object)
            ' Binds the completion handler once per instance.
            If (Me.DeleteRebateSupplierOperationCompleted Is Nothing) Then
                Me.DeleteRebateSupplierOperationCompleted = AddressOf Me.OnDeleteRebateSupplierOperationCompleted
            End If
            ' supplierId is boxed into the single-element parameter array.
            Me.InvokeAsync("DeleteRebateSupplier", New Object() {supplierId}, Me.DeleteRebateSupplierOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Maps the finished supplier delete onto DeleteRebateSupplierCompleted.
        ''' </summary>
        Private Sub OnDeleteRebateSupplierOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteRebateSupplierCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' No result exists, so plain AsyncCompletedEventArgs carries only error,
                ' cancellation and user state.
                RaiseEvent DeleteRebateSupplierCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
