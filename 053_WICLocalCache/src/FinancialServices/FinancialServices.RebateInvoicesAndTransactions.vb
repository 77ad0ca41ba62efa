' Calls nine remote SOAP operations through the SoapHttpClientProtocol base class, as one part of
' a partial client class. Every operation follows one shape. A synchronous method calls Invoke and
' reads the returned object array, and a Begin/End pair wraps the same request in the IAsyncResult
' pattern. Two Async overloads start it with InvokeAsync and report back through a completion
' event. Each operation keeps its own callback delegate field, filled on first use and reused
' afterwards, and a private On...Completed handler turns the base class's InvokeCompletedEventArgs
' into that operation's own event arguments. A Begin call is only finished, with its result or
' error collected, by the matching End call.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace FinancialServices
    
    Partial Public Class FinancialServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FinancialServices/GetRebateInvoiceReportData", RequestNamespace:="http://tempuri.org/Wic.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Wic.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtension()>  _
        Public Function GetRebateInvoiceReportData(ByVal invokedFrom As InvokedFromTypeEnum, ByVal invoiceId As Integer, ByVal selectedMonthYear As String, ByVal numberOfBreastfed As Integer, ByVal numberOfNonBeastfed As Integer, ByVal expressMailRef As String, ByVal reportHeading As String, ByRef invoiceTableName As String) As String
            ' Invoke finds the operation by this string, which must equal this method's name. It
            ' maps the array onto the method's parameters by position, so reordering either the
            ' signature or the array breaks the request. invoiceTableName is sent as well because
            ' it is ByRef. A fault returned by the service surfaces here as an exception rather
            ' than as a result.
            Dim results() As Object = Me.Invoke("GetRebateInvoiceReportData", New Object() {invokedFrom, invoiceId, selectedMonthYear, numberOfBreastfed, numberOfNonBeastfed, expressMailRef, reportHeading, invoiceTableName})
            ' The results array holds the return value first, then each ByRef parameter in
            ' declaration order. With one ByRef parameter it has two entries, so index 1 is the
            ' table name sent back by the service, and it replaces whatever the caller passed in.
            invoiceTableName = CType(results(1),String)
            ' Index 0 is the operation's own return value. CType converts it explicitly, and a
            ' Nothing reply stays Nothing rather than becoming an empty string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetRebateInvoiceReportData(ByVal invokedFrom As InvokedFromTypeEnum, ByVal invoiceId As Integer, ByVal selectedMonthYear As String, ByVal numberOfBreastfed As Integer, ByVal numberOfNonBeastfed As Integer, ByVal expressMailRef As String, ByVal reportHeading As String, ByVal invoiceTableName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same request without blocking and returns at once. The table name is only
            ' an input here; its returned value can be read only later, through
            ' EndGetRebateInvoiceReportData.
            Return Me.BeginInvoke("GetRebateInvoiceReportData", New Object() {invokedFrom, invoiceId, selectedMonthYear, numberOfBreastfed, numberOfNonBeastfed, expressMailRef, reportHeading, invoiceTableName}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetRebateInvoiceReportData(ByVal asyncResult As System.IAsyncResult, ByRef invoiceTableName As String) As String
            ' EndInvoke blocks until the request started by BeginGetRebateInvoiceReportData has
            ' finished and rethrows any error it met, so asyncResult must be the one that Begin
            ' method returned.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same layout as the synchronous call: index 1 holds the table name returned by the
            ' service, which is copied into the caller's ByRef variable.
            invoiceTableName = CType(results(1),String)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetRebateInvoiceReportDataAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal invoiceId As Integer, ByVal selectedMonthYear As String, ByVal numberOfBreastfed As Integer, ByVal numberOfNonBeastfed As Integer, ByVal expressMailRef As String, ByVal reportHeading As String, ByVal invoiceTableName As String)
            ' Passes Nothing as userState, so completion handlers get no object to tell this
            ' request apart from others started the same way.
            Me.GetRebateInvoiceReportDataAsync(invokedFrom, invoiceId, selectedMonthYear, numberOfBreastfed, numberOfNonBeastfed, expressMailRef, reportHeading, invoiceTableName, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetRebateInvoiceReportDataAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal invoiceId As Integer, ByVal selectedMonthYear As String, ByVal numberOfBreastfed As Integer, ByVal numberOfNonBeastfed As Integer, ByVal expressMailRef As String, ByVal reportHeading As String, ByVal invoiceTableName As String, ByVal userState As Object)
            ' The callback delegate is created only when the field is still empty and is then
            ' cached, so every later call on this instance reuses the same delegate.
            If (Me.GetRebateInvoiceReportDataOperationCompleted Is Nothing) Then
                Me.GetRebateInvoiceReportDataOperationCompleted = AddressOf Me.OnGetRebateInvoiceReportDataOperationCompleted
            End If
            ' InvokeAsync returns immediately and later calls the cached delegate with
            ' InvokeCompletedEventArgs, posted through the synchronization context captured at
            ' this call. The table name goes out ByVal, so its returned value reaches handlers
            ' only inside the results array.
            Me.InvokeAsync("GetRebateInvoiceReportData", New Object() {invokedFrom, invoiceId, selectedMonthYear, numberOfBreastfed, numberOfNonBeastfed, expressMailRef, reportHeading, invoiceTableName}, Me.GetRebateInvoiceReportDataOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once per finished InvokeAsync request for this operation, whether it succeeded,
        ''' failed or was cancelled.
        ''' </summary>
        Private Sub OnGetRebateInvoiceReportDataOperationCompleted(ByVal arg As Object)
            ' Reads the event's hidden backing delegate, which is Nothing while no handler is
            ' attached. When no handler is attached, no event arguments are built and the outcome,
            ' including any error, is dropped.
            If (Not (Me.GetRebateInvoiceReportDataCompletedEvent) Is Nothing) Then
                ' InvokeAsync hands its callback an InvokeCompletedEventArgs, so this cast
                ' succeeds for requests started by the overload above.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the whole results array on, together with Error, Cancelled and the
                ' caller's UserState, so a handler can tell failure or cancellation apart from
                ' success before it reads any result.
                RaiseEvent GetRebateInvoiceReportDataCompleted(Me, New GetRebateInvoiceReportDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FinancialServices/GetRebateProjections", RequestNamespace:="http://tempuri.org/Wic.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Wic.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetRebateProjections(ByVal redemptionMonth As String, ByVal baseFoodCategoryId As String, ByVal supplierId As Integer) As String
            ' The three inputs are sent in signature order, with the month and category as strings
            ' and supplierId as an integer. No parameter is ByRef, so the array holds only the
            ' return value at index 0.
            Dim results() As Object = Me.Invoke("GetRebateProjections", New Object() {redemptionMonth, baseFoodCategoryId, supplierId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetRebateProjections(ByVal redemptionMonth As String, ByVal baseFoodCategoryId As String, ByVal supplierId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same request as GetRebateProjections, but started without blocking; the reply stays
            ' with the IAsyncResult until EndGetRebateProjections collects it.
            Return Me.BeginInvoke("GetRebateProjections", New Object() {redemptionMonth, baseFoodCategoryId, supplierId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetRebateProjections(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the request behind asyncResult finishes and rethrows any error the
            ' service or transport raised.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetRebateProjectionsAsync(ByVal redemptionMonth As String, ByVal baseFoodCategoryId As String, ByVal supplierId As Integer)
            ' Delegates to the four-argument overload with a Nothing userState.
            Me.GetRebateProjectionsAsync(redemptionMonth, baseFoodCategoryId, supplierId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetRebateProjectionsAsync(ByVal redemptionMonth As String, ByVal baseFoodCategoryId As String, ByVal supplierId As Integer, ByVal userState As Object)
            ' Fills the completion delegate field only on first use, so it is never replaced once
            ' set.
            If (Me.GetRebateProjectionsOperationCompleted Is Nothing) Then
                Me.GetRebateProjectionsOperationCompleted = AddressOf Me.OnGetRebateProjectionsOperationCompleted
            End If
            ' Queues the request and returns; OnGetRebateProjectionsOperationCompleted runs when
            ' it finishes, and userState comes back unchanged in the event arguments.
            Me.InvokeAsync("GetRebateProjections", New Object() {redemptionMonth, baseFoodCategoryId, supplierId}, Me.GetRebateProjectionsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetRebateProjectionsOperationCompleted(ByVal arg As Object)
            ' Skips building event arguments when no handler is attached to
            ' GetRebateProjectionsCompleted.
            If (Not (Me.GetRebateProjectionsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the results array, with index 0 as the projection string, in
                ' GetRebateProjectionsCompletedEventArgs for the handlers.
                RaiseEvent GetRebateProjectionsCompleted(Me, New GetRebateProjectionsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FinancialServices/GetRebateAccountTransactions", RequestNamespace:="http://tempuri.org/Wic.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Wic.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtension()>  _
        Public Function GetRebateAccountTransactions(ByVal supplierId As Integer) As String
            ' supplierId is the only argument, so the parameter array has one element. The reply
            ' comes back as a single string at index 0, with no ByRef values after it.
            Dim results() As Object = Me.Invoke("GetRebateAccountTransactions", New Object() {supplierId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetRebateAccountTransactions(ByVal supplierId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form of GetRebateAccountTransactions; the string reply is read later
            ' through EndGetRebateAccountTransactions.
            Return Me.BeginInvoke("GetRebateAccountTransactions", New Object() {supplierId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetRebateAccountTransactions(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for the request behind asyncResult to finish, rethrowing any error, then
            ' returns the reply string.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetRebateAccountTransactionsAsync(ByVal supplierId As Integer)
            ' A Nothing userState leaves handlers with nothing to match this request against.
            Me.GetRebateAccountTransactionsAsync(supplierId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetRebateAccountTransactionsAsync(ByVal supplierId As Integer, ByVal userState As Object)
            ' Lazily creates and caches the callback, so the same delegate serves every request
            ' for this operation on this instance.
            If (Me.GetRebateAccountTransactionsOperationCompleted Is Nothing) Then
                Me.GetRebateAccountTransactionsOperationCompleted = AddressOf Me.OnGetRebateAccountTransactionsOperationCompleted
            End If
            ' The single supplierId argument is queued, and completion is routed to
            ' OnGetRebateAccountTransactionsOperationCompleted.
            Me.InvokeAsync("GetRebateAccountTransactions", New Object() {supplierId}, Me.GetRebateAccountTransactionsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetRebateAccountTransactionsOperationCompleted(ByVal arg As Object)
            ' Only builds and raises the event when at least one handler is attached.
            If (Not (Me.GetRebateAccountTransactionsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers receive the results array plus Error, Cancelled and UserState inside
                ' GetRebateAccountTransactionsCompletedEventArgs.
                RaiseEvent GetRebateAccountTransactionsCompleted(Me, New GetRebateAccountTransactionsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FinancialServices/SaveRebateAccountTransaction", RequestNamespace:="http://tempuri.org/Wic.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Wic.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveRebateAccountTransaction(ByVal serializedRebateAccountTransaction As String) As String
            ' The transaction travels as one already-serialized string, so this method does no
            ' formatting of its own. The service's string reply at index 0 is returned as is.
            Dim results() As Object = Me.Invoke("SaveRebateAccountTransaction", New Object() {serializedRebateAccountTransaction})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveRebateAccountTransaction(ByVal serializedRebateAccountTransaction As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the save without blocking. The transaction string is put into the request
            ' now, so later changes to the caller's variable do not affect it.
            Return Me.BeginInvoke("SaveRebateAccountTransaction", New Object() {serializedRebateAccountTransaction}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveRebateAccountTransaction(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for the save to finish and rethrows any fault, so errors from a Begin-started
            ' save appear only here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveRebateAccountTransactionAsync(ByVal serializedRebateAccountTransaction As String)
            ' Forwards with a Nothing userState.
            Me.SaveRebateAccountTransactionAsync(serializedRebateAccountTransaction, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveRebateAccountTransactionAsync(ByVal serializedRebateAccountTransaction As String, ByVal userState As Object)
            ' Caches the completion delegate on first use.
            If (Me.SaveRebateAccountTransactionOperationCompleted Is Nothing) Then
                Me.SaveRebateAccountTransactionOperationCompleted = AddressOf Me.OnSaveRebateAccountTransactionOperationCompleted
            End If
            ' The save runs in the background; its outcome and the service's reply reach handlers
            ' only through SaveRebateAccountTransactionCompleted.
            Me.InvokeAsync("SaveRebateAccountTransaction", New Object() {serializedRebateAccountTransaction}, Me.SaveRebateAccountTransactionOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveRebateAccountTransactionOperationCompleted(ByVal arg As Object)
            ' With no handler attached, a failed background save is not reported anywhere.
            If (Not (Me.SaveRebateAccountTransactionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The save reply at index 0 travels inside the results array, next to Error,
                ' Cancelled and UserState.
                RaiseEvent SaveRebateAccountTransactionCompleted(Me, New SaveRebateAccountTransactionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FinancialServices/DeleteRebateAccountTransaction", RequestNamespace:="http://tempuri.org/Wic.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Wic.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteRebateAccountTransaction(ByVal serializedRebateAccountTransaction As String) As String
            ' Takes the transaction in the same serialized string form as
            ' SaveRebateAccountTransaction and returns the service's string reply from index 0.
            Dim results() As Object = Me.Invoke("DeleteRebateAccountTransaction", New Object() {serializedRebateAccountTransaction})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDeleteRebateAccountTransaction(ByVal serializedRebateAccountTransaction As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the delete without blocking; the caller must pass the returned IAsyncResult
            ' to EndDeleteRebateAccountTransaction.
            Return Me.BeginInvoke("DeleteRebateAccountTransaction", New Object() {serializedRebateAccountTransaction}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDeleteRebateAccountTransaction(ByVal asyncResult As System.IAsyncResult) As String
            ' Completes the background delete, rethrowing any error it met, and returns the reply
            ' string.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteRebateAccountTransactionAsync(ByVal serializedRebateAccountTransaction As String)
            ' Forwards with a Nothing userState.
            Me.DeleteRebateAccountTransactionAsync(serializedRebateAccountTransaction, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteRebateAccountTransactionAsync(ByVal serializedRebateAccountTransaction As String, ByVal userState As Object)
            ' Creates the callback delegate only if none has been stored yet.
            If (Me.DeleteRebateAccountTransactionOperationCompleted Is Nothing) Then
                Me.DeleteRebateAccountTransactionOperationCompleted = AddressOf Me.OnDeleteRebateAccountTransactionOperationCompleted
            End If
            ' Queues the delete; OnDeleteRebateAccountTransactionOperationCompleted runs when it
            ' finishes.
            Me.InvokeAsync("DeleteRebateAccountTransaction", New Object() {serializedRebateAccountTransaction}, Me.DeleteRebateAccountTransactionOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteRebateAccountTransactionOperationCompleted(ByVal arg As Object)
            ' Builds event arguments only when DeleteRebateAccountTransactionCompleted has a
            ' handler attached.
            If (Not (Me.DeleteRebateAccountTransactionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the reply array and completion status to the delete's own event-argument
                ' type.
                RaiseEvent DeleteRebateAccountTransactionCompleted(Me, New DeleteRebateAccountTransactionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FinancialServices/HasRebateAccountTransactions", RequestNamespace:="http://tempuri.org/Wic.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Wic.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtension()>  _
        Public Function HasRebateAccountTransactions(ByVal supplierId As Integer) As String
            ' The reply is typed as a String, not a Boolean, so callers must interpret the text
            ' themselves.
            Dim results() As Object = Me.Invoke("HasRebateAccountTransactions", New Object() {supplierId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginHasRebateAccountTransactions(ByVal supplierId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form of HasRebateAccountTransactions, keyed by the single supplierId.
            Return Me.BeginInvoke("HasRebateAccountTransactions", New Object() {supplierId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndHasRebateAccountTransactions(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the same string reply as the synchronous method once the request behind
            ' asyncResult has finished.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub HasRebateAccountTransactionsAsync(ByVal supplierId As Integer)
            ' Forwards with a Nothing userState.
            Me.HasRebateAccountTransactionsAsync(supplierId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub HasRebateAccountTransactionsAsync(ByVal supplierId As Integer, ByVal userState As Object)
            ' Lazily caches the completion delegate for this operation.
            If (Me.HasRebateAccountTransactionsOperationCompleted Is Nothing) Then
                Me.HasRebateAccountTransactionsOperationCompleted = AddressOf Me.OnHasRebateAccountTransactionsOperationCompleted
            End If
            ' The query runs in the background, and its string answer reaches handlers through
            ' HasRebateAccountTransactionsCompleted.
            Me.InvokeAsync("HasRebateAccountTransactions", New Object() {supplierId}, Me.HasRebateAccountTransactionsOperationCompleted, userState)
        End Sub
        
        Private Sub OnHasRebateAccountTransactionsOperationCompleted(ByVal arg As Object)
            ' Nothing is raised when no handler is attached.
            If (Not (Me.HasRebateAccountTransactionsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The string answer sits at index 0 of the results array passed to the event
                ' arguments.
                RaiseEvent HasRebateAccountTransactionsCompleted(Me, New HasRebateAccountTransactionsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FinancialServices/GetRebateInvoiceInfo", RequestNamespace:="http://tempuri.org/Wic.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Wic.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetRebateInvoiceInfo(ByVal supplierId As Integer) As String
            ' One integer goes out and one string comes back at index 0, following the same
            ' pattern as the other supplier-keyed queries in this class.
            Dim results() As Object = Me.Invoke("GetRebateInvoiceInfo", New Object() {supplierId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetRebateInvoiceInfo(ByVal supplierId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts GetRebateInvoiceInfo without blocking.
            Return Me.BeginInvoke("GetRebateInvoiceInfo", New Object() {supplierId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetRebateInvoiceInfo(ByVal asyncResult As System.IAsyncResult) As String
            ' Collects the reply, or rethrows the error, for the request behind asyncResult.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetRebateInvoiceInfoAsync(ByVal supplierId As Integer)
            ' Forwards with a Nothing userState.
            Me.GetRebateInvoiceInfoAsync(supplierId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetRebateInvoiceInfoAsync(ByVal supplierId As Integer, ByVal userState As Object)
            ' Caches the callback on first use.
            If (Me.GetRebateInvoiceInfoOperationCompleted Is Nothing) Then
                Me.GetRebateInvoiceInfoOperationCompleted = AddressOf Me.OnGetRebateInvoiceInfoOperationCompleted
            End If
            ' Queues the request; completion is routed to
            ' OnGetRebateInvoiceInfoOperationCompleted.
            Me.InvokeAsync("GetRebateInvoiceInfo", New Object() {supplierId}, Me.GetRebateInvoiceInfoOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetRebateInvoiceInfoOperationCompleted(ByVal arg As Object)
            ' Skips work when GetRebateInvoiceInfoCompleted has no handler attached.
            If (Not (Me.GetRebateInvoiceInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the results array and completion status for the handlers.
                RaiseEvent GetRebateInvoiceInfoCompleted(Me, New GetRebateInvoiceInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FinancialServices/DeleteRebateSchedule", RequestNamespace:="http://tempuri.org/Wic.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Wic.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtension()>  _
        Public Sub DeleteRebateSchedule(ByVal supplierId As Integer, ByVal agreementId As Integer)
            ' The operation has no return value, so the array Invoke returns is ignored, and
            ' success is shown only by the absence of an exception.
            Me.Invoke("DeleteRebateSchedule", New Object() {supplierId, agreementId})
        End Sub
        
        '''<remarks/>
        Public Function BeginDeleteRebateSchedule(ByVal supplierId As Integer, ByVal agreementId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Both ids go out in signature order, supplierId first and agreementId second,
            ' matching the synchronous method.
            Return Me.BeginInvoke("DeleteRebateSchedule", New Object() {supplierId, agreementId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Sub EndDeleteRebateSchedule(ByVal asyncResult As System.IAsyncResult)
            ' Must still be called to finish the request and rethrow any error, even though no
            ' value comes back.
            Me.EndInvoke(asyncResult)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteRebateScheduleAsync(ByVal supplierId As Integer, ByVal agreementId As Integer)
            ' Forwards with a Nothing userState.
            Me.DeleteRebateScheduleAsync(supplierId, agreementId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteRebateScheduleAsync(ByVal supplierId As Integer, ByVal agreementId As Integer, ByVal userState As Object)
            ' Caches the callback on first use.
            If (Me.DeleteRebateScheduleOperationCompleted Is Nothing) Then
                Me.DeleteRebateScheduleOperationCompleted = AddressOf Me.OnDeleteRebateScheduleOperationCompleted
            End If
            ' Queues the delete with both ids in the same order as the synchronous call.
            Me.InvokeAsync("DeleteRebateSchedule", New Object() {supplierId, agreementId}, Me.DeleteRebateScheduleOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteRebateScheduleOperationCompleted(ByVal arg As Object)
            ' Skips work when DeleteRebateScheduleCompleted has no handler attached.
            If (Not (Me.DeleteRebateScheduleCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' With no results to pass on, the plain AsyncCompletedEventArgs is used, carrying
                ' only Error, Cancelled and UserState; invokeArgs.Results is not read.
                RaiseEvent DeleteRebateScheduleCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtension(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FinancialServices/GetPrintCoverLetterReportData", RequestNamespace:="http://tempuri.org/Wic.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Wic.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetPrintCoverLetterReportData(ByVal invokedFrom As InvokedFromTypeEnum, ByVal invoiceId As Integer, ByVal selectedMonthYear As String, ByVal numberOfBreastfed As Integer, ByVal numberOfNonBeastfed As Integer, ByVal expressMailRef As String, ByVal reportHeading As String, ByRef invoiceTableName As String) As String
            ' Takes the same eight parameters, including the ByRef table name, as
            ' GetRebateInvoiceReportData and unpacks the reply the same way. Only the operation
            ' name sent to the service differs.
            Dim results() As Object = Me.Invoke("GetPrintCoverLetterReportData", New Object() {invokedFrom, invoiceId, selectedMonthYear, numberOfBreastfed, numberOfNonBeastfed, expressMailRef, reportHeading, invoiceTableName})
            invoiceTableName = CType(results(1),String)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetPrintCoverLetterReportData(ByVal invokedFrom As InvokedFromTypeEnum, ByVal invoiceId As Integer, ByVal selectedMonthYear As String, ByVal numberOfBreastfed As Integer, ByVal numberOfNonBeastfed As Integer, ByVal expressMailRef As String, ByVal reportHeading As String, ByVal invoiceTableName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The table name is sent ByVal here; its returned value comes back only through
            ' EndGetPrintCoverLetterReportData.
            Return Me.BeginInvoke("GetPrintCoverLetterReportData", New Object() {invokedFrom, invoiceId, selectedMonthYear, numberOfBreastfed, numberOfNonBeastfed, expressMailRef, reportHeading, invoiceTableName}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetPrintCoverLetterReportData(ByVal asyncResult As System.IAsyncResult, ByRef invoiceTableName As String) As String
            ' Waits for the request behind asyncResult, rethrowing any error, then splits the
            ' two-element results array.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Index 1 holds the table name returned by the service, written into the caller's
            ' ByRef variable before the report string is returned.
            invoiceTableName = CType(results(1),String)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetPrintCoverLetterReportDataAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal invoiceId As Integer, ByVal selectedMonthYear As String, ByVal numberOfBreastfed As Integer, ByVal numberOfNonBeastfed As Integer, ByVal expressMailRef As String, ByVal reportHeading As String, ByVal invoiceTableName As String)
            ' Forwards with a Nothing userState.
            Me.GetPrintCoverLetterReportDataAsync(invokedFrom, invoiceId, selectedMonthYear, numberOfBreastfed, numberOfNonBeastfed, expressMailRef, reportHeading, invoiceTableName, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetPrintCoverLetterReportDataAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal invoiceId As Integer, ByVal selectedMonthYear As String, ByVal numberOfBreastfed As Integer, ByVal numberOfNonBeastfed As Integer, ByVal expressMailRef As String, ByVal reportHeading As String, ByVal invoiceTableName As String, ByVal userState As Object)
            ' Creates the completion delegate once and reuses it for later calls on this instance.
            If (Me.GetPrintCoverLetterReportDataOperationCompleted Is Nothing) Then
                Me.GetPrintCoverLetterReportDataOperationCompleted = AddressOf Me.OnGetPrintCoverLetterReportDataOperationCompleted
            End If
            ' The eight arguments are queued in signature order; the returned table name reaches
            ' handlers only inside the results array.
            Me.InvokeAsync("GetPrintCoverLetterReportData", New Object() {invokedFrom, invoiceId, selectedMonthYear, numberOfBreastfed, numberOfNonBeastfed, expressMailRef, reportHeading, invoiceTableName}, Me.GetPrintCoverLetterReportDataOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetPrintCoverLetterReportDataOperationCompleted(ByVal arg As Object)
            ' Builds event arguments only when GetPrintCoverLetterReportDataCompleted has a
            ' handler attached.
            If (Not (Me.GetPrintCoverLetterReportDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the two-element results array, holding the report string at index 0 and
                ' the table name at index 1, on to the handlers.
                RaiseEvent GetPrintCoverLetterReportDataCompleted(Me, New GetPrintCoverLetterReportDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
