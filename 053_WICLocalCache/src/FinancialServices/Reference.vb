' A SOAP client for a remote financial service, exposing three operations, each in four forms: a
' blocking call, a Begin/End pair, and two event-based Async overloads. Every form packs its
' arguments into an Object array in declared order, and the base SoapHttpClientProtocol sends that
' array as a document-literal, wrapped SOAP message. Replies come back as an Object array with the
' return value first, followed by any ByRef values. For the Async forms, a completion delegate is
' cached in a per-operation field and handed to InvokeAsync. When the call finishes, the matching
' On…Completed method wraps the outcome in event args and raises a public event, whose Result
' property rethrows any failure before reading element 0.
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
        
        ''' <summary>
        ''' Holds the completion delegate for CheckForPreviousInvoiceThisPeriodAsync. It stays
        ''' Nothing until the first Async call creates it, and every later call reuses the same
        ''' instance.
        ''' </summary>
        Private CheckForPreviousInvoiceThisPeriodOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Holds the completion delegate for UpdateNumberBreastfedAsync. It is created on first use
        ''' and then reused for every later call.
        ''' </summary>
        Private UpdateNumberBreastfedOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Holds the completion delegate for RepostBankExceptionAsync. It is created on first use
        ''' and then reused for every later call.
        ''' </summary>
        Private RepostBankExceptionOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The SOAP action and the request and response namespaces must match the server's
        ''' contract, or the server will not match the message to its method. Wrapped style puts the
        ''' parameters inside an element named after the operation, and the extension attribute is
        ''' attached to this call's messages.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FinancialServices/CheckForPreviousInvoiceThisPerio"& _ 
            "d", RequestNamespace:="http://tempuri.org/Wic.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Wic.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function CheckForPreviousInvoiceThisPeriod(ByVal supplierId As Integer, ByRef invoiceId As Integer, ByRef month As Integer, ByRef year As Integer) As Boolean
            ' Invoke blocks until the reply arrives. The ByRef invoiceId, month and year are sent
            ' with their current values as well as read back, so callers should set them before
            ' the call.
            Dim results() As Object = Me.Invoke("CheckForPreviousInvoiceThisPeriod", New Object() {supplierId, invoiceId, month, year})
            ' Reply order is fixed: results(0) is the Boolean return, and results(1) to results(3)
            ' are the ByRef values in parameter order. For example, a reply of {True, 17, 5, 9}
            ' sets invoiceId to 17, month to 5 and year to 9, and the method returns True.
            invoiceId = CType(results(1),Integer)
            month = CType(results(2),Integer)
            year = CType(results(3),Integer)
            ' The return value is cast after the ByRef values are written, so a failed cast here
            ' still leaves the caller's variables updated.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' The period values are taken ByVal here because they are only sent. Their returned values
        ''' come from EndCheckForPreviousInvoiceThisPeriod, which must be given the IAsyncResult
        ''' this method returns.
        ''' </summary>
        Public Function BeginCheckForPreviousInvoiceThisPeriod(ByVal supplierId As Integer, ByVal invoiceId As Integer, ByVal month As Integer, ByVal year As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CheckForPreviousInvoiceThisPeriod", New Object() {supplierId, invoiceId, month, year}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' EndInvoke waits for the call started by the matching Begin method and rethrows any
        ''' exception from it. The result array is then unpacked exactly as in the blocking form.
        ''' </summary>
        Public Function EndCheckForPreviousInvoiceThisPeriod(ByVal asyncResult As System.IAsyncResult, ByRef invoiceId As Integer, ByRef month As Integer, ByRef year As Integer) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            invoiceId = CType(results(1),Integer)
            month = CType(results(2),Integer)
            year = CType(results(3),Integer)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Convenience overload that passes Nothing as userState. Because of that, such a call
        ''' cannot be singled out later by CancelAsync.
        ''' </summary>
        Public Overloads Sub CheckForPreviousInvoiceThisPeriodAsync(ByVal supplierId As Integer, ByVal invoiceId As Integer, ByVal month As Integer, ByVal year As Integer)
            Me.CheckForPreviousInvoiceThisPeriodAsync(supplierId, invoiceId, month, year, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the call and returns without waiting. The outcome arrives only through the
        ''' CheckForPreviousInvoiceThisPeriodCompleted event, and the period values cannot be
        ''' returned through parameters.
        ''' </summary>
        Public Overloads Sub CheckForPreviousInvoiceThisPeriodAsync(ByVal supplierId As Integer, ByVal invoiceId As Integer, ByVal month As Integer, ByVal year As Integer, ByVal userState As Object)
            ' The delegate is created lazily so that every Async call for this operation shares
            ' one instance held in the field above.
            If (Me.CheckForPreviousInvoiceThisPeriodOperationCompleted Is Nothing) Then
                Me.CheckForPreviousInvoiceThisPeriodOperationCompleted = AddressOf Me.OnCheckForPreviousInvoiceThisPeriodOperationCompleted
            End If
            ' The userState travels with the call and is handed back in the completion event args.
            ' It is also the key CancelAsync uses to find this call.
            Me.InvokeAsync("CheckForPreviousInvoiceThisPeriod", New Object() {supplierId, invoiceId, month, year}, Me.CheckForPreviousInvoiceThisPeriodOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The base class calls this method when the call ends, whether it succeeded, failed or was
        ''' cancelled. arg is always an InvokeCompletedEventArgs.
        ''' </summary>
        Private Sub OnCheckForPreviousInvoiceThisPeriodOperationCompleted(ByVal arg As Object)
            ' CheckForPreviousInvoiceThisPeriodCompletedEvent is the backing delegate Visual Basic
            ' creates for the event below. When no handler is attached it is Nothing, and the
            ' outcome, including any error, is dropped without notice.
            If (Not (Me.CheckForPreviousInvoiceThisPeriodCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The whole Results array is passed on, and the typed event args read the reply
                ' from it. Error, Cancelled and UserState are copied across so handlers can check
                ' them.
                RaiseEvent CheckForPreviousInvoiceThisPeriodCompleted(Me, New CheckForPreviousInvoiceThisPeriodCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same binding as the other operations: literal use, wrapped parameters, the service's
        ''' namespaces, and the extension attribute on the messages.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FinancialServices/UpdateNumberBreastfed", RequestNamespace:="http://tempuri.org/Wic.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Wic.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Sub UpdateNumberBreastfed(ByVal supplierId As Integer, ByVal prevInvoiceId As Integer, ByVal nbrBreastfed As Integer, ByVal nbrNonBreastfed As Integer, ByVal expressMailReference As String, ByVal selectedAccountingPeriod As String, ByVal userId As String, ByVal isChecked As Boolean, ByRef InvoiceID As Long)
            ' InvoiceID is sent as the ninth element, after isChecked, and is also read back. The
            ' reply's first element is that ByRef value, because this operation returns nothing
            ' else.
            Dim results() As Object = Me.Invoke("UpdateNumberBreastfed", New Object() {supplierId, prevInvoiceId, nbrBreastfed, nbrNonBreastfed, expressMailReference, selectedAccountingPeriod, userId, isChecked, InvoiceID})
            ' results(0) is cast to Long, matching the parameter type. A reply without that
            ' element would make this indexing fail.
            InvoiceID = CType(results(0),Long)
        End Sub
        
        ''' <summary>
        ''' InvoiceID goes out ByVal here. Its returned value is available only from
        ''' EndUpdateNumberBreastfed.
        ''' </summary>
        Public Function BeginUpdateNumberBreastfed(ByVal supplierId As Integer, ByVal prevInvoiceId As Integer, ByVal nbrBreastfed As Integer, ByVal nbrNonBreastfed As Integer, ByVal expressMailReference As String, ByVal selectedAccountingPeriod As String, ByVal userId As String, ByVal isChecked As Boolean, ByVal InvoiceID As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("UpdateNumberBreastfed", New Object() {supplierId, prevInvoiceId, nbrBreastfed, nbrNonBreastfed, expressMailReference, selectedAccountingPeriod, userId, isChecked, InvoiceID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Waits for the call started by BeginUpdateNumberBreastfed, rethrows any exception from
        ''' it, and writes the returned ID into InvoiceID.
        ''' </summary>
        Public Sub EndUpdateNumberBreastfed(ByVal asyncResult As System.IAsyncResult, ByRef InvoiceID As Long)
            Dim results() As Object = Me.EndInvoke(asyncResult)
            InvoiceID = CType(results(0),Long)
        End Sub
        
        ''' <summary>
        ''' Passes Nothing as userState. Such a call cannot be targeted by CancelAsync or told apart
        ''' in the completion handler.
        ''' </summary>
        Public Overloads Sub UpdateNumberBreastfedAsync(ByVal supplierId As Integer, ByVal prevInvoiceId As Integer, ByVal nbrBreastfed As Integer, ByVal nbrNonBreastfed As Integer, ByVal expressMailReference As String, ByVal selectedAccountingPeriod As String, ByVal userId As String, ByVal isChecked As Boolean, ByVal InvoiceID As Long)
            Me.UpdateNumberBreastfedAsync(supplierId, prevInvoiceId, nbrBreastfed, nbrNonBreastfed, expressMailReference, selectedAccountingPeriod, userId, isChecked, InvoiceID, Nothing)
        End Sub
        
        ''' <summary>
        ''' The returned InvoiceID reaches the caller only through the
        ''' UpdateNumberBreastfedCompleted event args, not through this parameter.
        ''' </summary>
        Public Overloads Sub UpdateNumberBreastfedAsync(ByVal supplierId As Integer, ByVal prevInvoiceId As Integer, ByVal nbrBreastfed As Integer, ByVal nbrNonBreastfed As Integer, ByVal expressMailReference As String, ByVal selectedAccountingPeriod As String, ByVal userId As String, ByVal isChecked As Boolean, ByVal InvoiceID As Long, ByVal userState As Object)
            ' Creates the shared completion delegate on first use.
            If (Me.UpdateNumberBreastfedOperationCompleted Is Nothing) Then
                Me.UpdateNumberBreastfedOperationCompleted = AddressOf Me.OnUpdateNumberBreastfedOperationCompleted
            End If
            ' The argument order matches the blocking Invoke call exactly, and the server relies
            ' on that order.
            Me.InvokeAsync("UpdateNumberBreastfed", New Object() {supplierId, prevInvoiceId, nbrBreastfed, nbrNonBreastfed, expressMailReference, selectedAccountingPeriod, userId, isChecked, InvoiceID}, Me.UpdateNumberBreastfedOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the asynchronous UpdateNumberBreastfed call finishes.
        ''' </summary>
        Private Sub OnUpdateNumberBreastfedOperationCompleted(ByVal arg As Object)
            ' With no subscribers, the result and any error are discarded.
            If (Not (Me.UpdateNumberBreastfedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers read the returned ID from these args, which hold the raw Results array.
                RaiseEvent UpdateNumberBreastfedCompleted(Me, New UpdateNumberBreastfedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' One-way in effect: a single string goes out and no value comes back, so only a failure
        ''' is reported to the caller.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FinancialServices/RepostBankException", RequestNamespace:="http://tempuri.org/Wic.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Wic.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Sub RepostBankException(ByVal BankExceptionXMLString As String)
            ' The Invoke result array is ignored because the operation declares no outputs.
            ' Exceptions from the call still propagate.
            Me.Invoke("RepostBankException", New Object() {BankExceptionXMLString})
        End Sub
        
        Public Function BeginRepostBankException(ByVal BankExceptionXMLString As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("RepostBankException", New Object() {BankExceptionXMLString}, callback, asyncState)
        End Function
        
        Public Sub EndRepostBankException(ByVal asyncResult As System.IAsyncResult)
            ' EndInvoke is still needed to finish the call and to rethrow any error raised while
            ' it ran.
            Me.EndInvoke(asyncResult)
        End Sub
        
        Public Overloads Sub RepostBankExceptionAsync(ByVal BankExceptionXMLString As String)
            Me.RepostBankExceptionAsync(BankExceptionXMLString, Nothing)
        End Sub
        
        ''' <summary>
        ''' The event fired on completion carries only Error, Cancelled and UserState.
        ''' </summary>
        Public Overloads Sub RepostBankExceptionAsync(ByVal BankExceptionXMLString As String, ByVal userState As Object)
            ' Creates the shared completion delegate on first use.
            If (Me.RepostBankExceptionOperationCompleted Is Nothing) Then
                Me.RepostBankExceptionOperationCompleted = AddressOf Me.OnRepostBankExceptionOperationCompleted
            End If
            Me.InvokeAsync("RepostBankException", New Object() {BankExceptionXMLString}, Me.RepostBankExceptionOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the asynchronous RepostBankException call finishes.
        ''' </summary>
        Private Sub OnRepostBankExceptionOperationCompleted(ByVal arg As Object)
            If (Not (Me.RepostBankExceptionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Plain AsyncCompletedEventArgs are used because this operation returns no data.
                ' Handlers must check Error themselves, since no Result property rethrows it.
                RaiseEvent RepostBankExceptionCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base method so it can be called on this type. It cancels the pending Async
        ''' call started with the same userState, and that call's completion event then reports
        ''' Cancelled.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Returns True only when the URL's host is "localhost", in any letter case, and its port
        ''' is 1024 or higher. A localhost URL on port 8080 gives True, while the same host on the
        ''' default port 80 gives False.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing is rejected before parsing, because the Uri constructor below would throw on
            ' it.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed string makes the Uri constructor throw, and that exception
            ' is not caught here.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Only the literal host name matches. A loopback address written as an IP does not.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
        
        ''' <summary>
        ''' Raised by OnCheckForPreviousInvoiceThisPeriodOperationCompleted, and only for calls
        ''' started through the Async overloads. The blocking and Begin/End forms never raise it.
        ''' </summary>
        Public Event CheckForPreviousInvoiceThisPeriodCompleted As CheckForPreviousInvoiceThisPeriodCompletedEventHandler
        
        ''' <summary>
        ''' Raised only for UpdateNumberBreastfedAsync calls, once each call completes, fails or is
        ''' cancelled.
        ''' </summary>
        Public Event UpdateNumberBreastfedCompleted As UpdateNumberBreastfedCompletedEventHandler
        
        ''' <summary>
        ''' Raised only for RepostBankExceptionAsync calls, with untyped AsyncCompletedEventArgs.
        ''' </summary>
        Public Event RepostBankExceptionCompleted As RepostBankExceptionCompletedEventHandler
        
    End Class
    
    ''' <summary>
    ''' Typed completion args for an operation returning a string. The base class keeps the error,
    ''' cancel flag and user state, and this class keeps the raw reply.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetAccountingPeriodsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The full reply array. Only element 0 is ever read.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend limits construction to this assembly. The base constructor stores the exception,
        ''' cancel flag and state that RaiseExceptionIfNecessary checks.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Reading Result throws if the call failed or was cancelled, so handlers should check
        ''' Error and Cancelled first.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                ' Throws InvalidOperationException when Cancelled is set, or a
                ' TargetInvocationException wrapping Error when the call failed. Otherwise it
                ' returns and the reply is read.
                Me.RaiseExceptionIfNecessary
                ' Element 0 holds the operation's return value. CType turns a null element into
                ' Nothing.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion args carrying one string result. Reading Result rethrows a recorded failure or
    ''' cancellation before the cast.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetBankExceptionsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Reading Result throws first if Error is set or the call was cancelled.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion args carrying one string result, stored in the raw reply array.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetBankReconciliationsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Rethrows a recorded failure or cancellation before returning element 0 as a string.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion args carrying one string result read from element 0 of the reply.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetExceptionResolutionsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion args carrying one string result. The reply array is kept whole and only its first
    ''' element is read.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetBankExceptionHistoryDSCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion args carrying one string result. Result rethrows any recorded error before
    ''' reading it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class UnPostToFoodInstrumentCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion args carrying one string result, taken from element 0 after the error and cancel
    ''' checks.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class PostToFoodInstrumentCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion args carrying one string result read from the stored reply array.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SwapToFoodInstrumentCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion args carrying one string result. Reading it after a failed call throws rather
    ''' than returning Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetBankExceptionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion args carrying one string result from element 0 of the reply.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SaveBankExceptionAndHistoryCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion args carrying one string result, with the usual error and cancel check on read.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class LoadAgencyVoucherAuditCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion args carrying one string result read from the stored reply.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetAllAccountingPeriodsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion args carrying one string result from the first reply element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SaveAccountingPeriodsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion args carrying one string result. The failure check runs before the cast.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SaveAccountingPeriodCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion args carrying one string result read from the reply array.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetAllFundsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion args carrying one string result from element 0.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SaveFundCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion args whose result is a Boolean rather than a string.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class IsFundInUseCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' After the error and cancel check, a null element 0 converts to False under Visual
        ''' Basic's CType rules, so an empty value reads as False.
        ''' </summary>
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion args carrying one string result from the stored reply.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetAllStatementsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion args carrying one string result, with the failure rethrown on read.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SaveStatementCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion args carrying one string result read from element 0.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetStatementCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion args carrying one string result from the raw reply array.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetStatementLinesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion args carrying one string result. The error and cancel check comes first.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SaveStatementLineCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion args whose result is a Boolean. It uses the same storage and checks as the
    ''' string-valued classes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class IsStatementLineInUseCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' A null first element yields False under Visual Basic's CType conversion rather
                ' than throwing.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion args carrying one string result. As in every class here, reading Result after a
    ''' failed or cancelled call throws instead of returning a value.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class DeleteStatementLineCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
End Namespace
