' Client-side SOAP proxy over HTTP for a financial web service, declaring one completion event per
' remote operation and, here, the call plumbing for two operations that fetch accounting periods
' and bank exceptions. Each operation has four ways in: a blocking call, a Begin/End pair built on
' IAsyncResult, and an event-based Async method whose result comes back through a completion
' event. All of them send the operation name and an ordered argument array to the base
' SoapHttpClientProtocol, and the reply is a single string. The event-based path uses a delegate
' that is created on the first call and then reused, which routes each completion into a handler
' that raises the public event.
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
        Public Event GetRebateSupplierListItemsCompleted As GetRebateSupplierListItemsCompletedEventHandler
        
        '''<remarks/>
        Public Event GetRebateSupplierInfoCompleted As GetRebateSupplierInfoCompletedEventHandler
        
        '''<remarks/>
        Public Event GetFinancialsMasterCompleted As GetFinancialsMasterCompletedEventHandler
        
        '''<remarks/>
        Public Event GetSortedAccountingPeriodsCompleted As GetSortedAccountingPeriodsCompletedEventHandler
        
        '''<remarks/>
        Public Event SaveRebateAgreementItemRxsCompleted As SaveRebateAgreementItemRxsCompletedEventHandler
        
        '''<remarks/>
        Public Event GetFoodObligationExpenditureReportDataCompleted As GetFoodObligationExpenditureReportDataCompletedEventHandler
        
        '''<remarks/>
        Public Event GetObligationValueForOutstandingFIsIssuedCompleted As GetObligationValueForOutstandingFIsIssuedCompletedEventHandler
        
        '''<remarks/>
        Public Event IsProductInUseCompleted As IsProductInUseCompletedEventHandler
        
        '''<remarks/>
        Public Event IsSupplierInUseCompleted As IsSupplierInUseCompletedEventHandler
        
        '''<remarks/>
        Public Event IsAgreementInUseCompleted As IsAgreementInUseCompletedEventHandler
        
        '''<remarks/>
        Public Event DeleteRebateAgreementItemRxCompleted As DeleteRebateAgreementItemRxCompletedEventHandler
        
        '''<remarks/>
        Public Event GetRebateScheduleInfoCompleted As GetRebateScheduleInfoCompletedEventHandler
        
        '''<remarks/>
        Public Event GetDatasetCompleted As GetDatasetCompletedEventHandler
        
        '''<remarks/>
        Public Event CreateTableCompleted As CreateTableCompletedEventHandler
        
        '''<remarks/>
        Public Event InsertDataIntoTableCompleted As InsertDataIntoTableCompletedEventHandler
        
        '''<remarks/>
        Public Event DropTableCompleted As DropTableCompletedEventHandler
        
        '''<remarks/>
        Public Event GetTempTableNameCompleted As GetTempTableNameCompletedEventHandler
        
        '''<remarks/>
        Public Event GetFoodInstrumentsRedeemedCompleted As GetFoodInstrumentsRedeemedCompletedEventHandler
        
        '''<remarks/>
        Public Event GetWICCloseoutSummaryReportDataCompleted As GetWICCloseoutSummaryReportDataCompletedEventHandler
        
        '''<remarks/>
        Public Event GetFIReconciliationExcReportDataCompleted As GetFIReconciliationExcReportDataCompletedEventHandler
        
        '''<remarks/>
        Public Event GetFIReconciliationExcReportDataForUICompleted As GetFIReconciliationExcReportDataForUICompletedEventHandler
        
        '''<remarks/>
        Public Event GetFIReconciliationSumReportDataCompleted As GetFIReconciliationSumReportDataCompletedEventHandler
        
        '''<remarks/>
        Public Event GetFundManagementSummaryReportDataCompleted As GetFundManagementSummaryReportDataCompletedEventHandler
        
        '''<remarks/>
        Public Event GetAllRebateSuppliersCompleted As GetAllRebateSuppliersCompletedEventHandler
        
        '''<remarks/>
        Public Event GetSupplierRebateReportDataCompleted As GetSupplierRebateReportDataCompletedEventHandler
        
        '''<remarks/>
        Public Event GetAverageCostPerFITypeReportDataCompleted As GetAverageCostPerFITypeReportDataCompletedEventHandler
        
        '''<remarks/>
        Public Event GetFIRejectedForPaymentReportDataCompleted As GetFIRejectedForPaymentReportDataCompletedEventHandler
        
        '''<remarks/>
        Public Event GetFIRedemptionSummaryReportDataCompleted As GetFIRedemptionSummaryReportDataCompletedEventHandler
        
        '''<remarks/>
        Public Event GetRebateInvoiceReportDataCompleted As GetRebateInvoiceReportDataCompletedEventHandler
        
        '''<remarks/>
        Public Event GetRebateProjectionsCompleted As GetRebateProjectionsCompletedEventHandler
        
        '''<remarks/>
        Public Event GetRebateAccountTransactionsCompleted As GetRebateAccountTransactionsCompletedEventHandler
        
        '''<remarks/>
        Public Event SaveRebateAccountTransactionCompleted As SaveRebateAccountTransactionCompletedEventHandler
        
        '''<remarks/>
        Public Event DeleteRebateAccountTransactionCompleted As DeleteRebateAccountTransactionCompletedEventHandler
        
        '''<remarks/>
        Public Event HasRebateAccountTransactionsCompleted As HasRebateAccountTransactionsCompletedEventHandler
        
        '''<remarks/>
        Public Event GetRebateInvoiceInfoCompleted As GetRebateInvoiceInfoCompletedEventHandler
        
        '''<remarks/>
        Public Event DeleteRebateScheduleCompleted As DeleteRebateScheduleCompletedEventHandler
        
        '''<remarks/>
        Public Event GetPrintCoverLetterReportDataCompleted As GetPrintCoverLetterReportDataCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FinancialServices/GetAccountingPeriods", RequestNamespace:="http://tempuri.org/Wic.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Wic.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function GetAccountingPeriods(ByVal accoutningYear As Integer) As String
            ' Invoke serializes the arguments in array order against the SoapDocumentMethod
            ' settings above and blocks until the reply arrives. A SOAP fault or a transport
            ' failure surfaces as an exception here rather than as a return value.
            Dim results() As Object = Me.Invoke("GetAccountingPeriods", New Object() {accoutningYear})
            ' The wrapped response holds the operation's return value first, so element zero is
            ' the string result. CType leaves a Nothing reply as Nothing, so callers must handle a
            ' null string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetAccountingPeriods(ByVal accoutningYear As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The operation name and argument order must match the blocking call so that both
            ' paths produce the same request. The returned IAsyncResult is the handle that
            ' EndGetAccountingPeriods needs later, and the callback and state pass straight
            ' through to the base class.
            Return Me.BeginInvoke("GetAccountingPeriods", New Object() {accoutningYear}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetAccountingPeriods(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits if the request has not finished yet, and any fault from the call is
            ' thrown here instead of in the Begin call or the callback.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' This reads the result the same way as the blocking call: element zero, cast to
            ' String.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetAccountingPeriodsAsync(ByVal accoutningYear As Integer)
            ' This overload forwards Nothing as the user state, which leaves the handler no way to
            ' tell this call apart from other pending calls that were also started without a
            ' state.
            Me.GetAccountingPeriodsAsync(accoutningYear, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetAccountingPeriodsAsync(ByVal accoutningYear As Integer, ByVal userState As Object)
            ' The completion delegate is created only on the first asynchronous call, so every
            ' later call reuses the same SendOrPostCallback instance.
            If (Me.GetAccountingPeriodsOperationCompleted Is Nothing) Then
                ' The delegate points to the private handler below, which turns the base class's
                ' generic completion arguments into the typed event.
                Me.GetAccountingPeriodsOperationCompleted = AddressOf Me.OnGetAccountingPeriodsOperationCompleted
            End If
            ' InvokeAsync returns at once. When the call completes, it invokes the delegate with
            ' an InvokeCompletedEventArgs that carries the results, any error, the cancellation
            ' flag and the userState given here.
            Me.InvokeAsync("GetAccountingPeriods", New Object() {accoutningYear}, Me.GetAccountingPeriodsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The arg parameter is typed Object because SendOrPostCallback requires that signature,
        ''' even though the value is always the base class's completion arguments.
        ''' </summary>
        Private Sub OnGetAccountingPeriodsOperationCompleted(ByVal arg As Object)
            ' This tests the compiler-generated backing field of the GetAccountingPeriodsCompleted
            ' event. When no handler is attached, nothing is raised and the completed results are
            ' simply dropped.
            If (Not (Me.GetAccountingPeriodsCompletedEvent) Is Nothing) Then
                ' The base class sends InvokeCompletedEventArgs through this callback, so the cast
                ' recovers the results array, error, cancellation flag and user state.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The raw results, error, cancellation flag and user state are repackaged into the
                ' operation-specific event args, with the proxy as sender.
                RaiseEvent GetAccountingPeriodsCompleted(Me, New GetAccountingPeriodsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FinancialServices/GetBankExceptions", RequestNamespace:="http://tempuri.org/Wic.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Wic.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetBankExceptions(ByVal BenefitNumber As String, ByVal ExceptionReason As String, ByVal PaidDateBeg As String, ByVal PaidDateEnd As String, ByVal QuarantineDateBeg As String, ByVal QuarantineDateEnd As String, ByVal Status As String) As String
            ' All seven filters are sent as strings in this fixed order, including the paid-date
            ' and quarantine-date ranges. Any date formatting is therefore up to the caller, and
            ' reordering the array would bind values to the wrong request elements.
            Dim results() As Object = Me.Invoke("GetBankExceptions", New Object() {BenefitNumber, ExceptionReason, PaidDateBeg, PaidDateEnd, QuarantineDateBeg, QuarantineDateEnd, Status})
            ' The bank exceptions come back as one string in element zero and are cast the same
            ' way as the accounting-periods result.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetBankExceptions(ByVal BenefitNumber As String, ByVal ExceptionReason As String, ByVal PaidDateBeg As String, ByVal PaidDateEnd As String, ByVal QuarantineDateBeg As String, ByVal QuarantineDateEnd As String, ByVal Status As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' This begins the same request with the same argument order as the blocking
            ' GetBankExceptions. The callback runs when the reply arrives, and
            ' EndGetBankExceptions then collects the result.
            Return Me.BeginInvoke("GetBankExceptions", New Object() {BenefitNumber, ExceptionReason, PaidDateBeg, PaidDateEnd, QuarantineDateBeg, QuarantineDateEnd, Status}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetBankExceptions(ByVal asyncResult As System.IAsyncResult) As String
            ' This blocks until the request started by BeginGetBankExceptions has finished, and it
            ' rethrows any fault raised by the service call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' As in the blocking call, the string result is the first element of the response
            ' array.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetBankExceptionsAsync(ByVal BenefitNumber As String, ByVal ExceptionReason As String, ByVal PaidDateBeg As String, ByVal PaidDateEnd As String, ByVal QuarantineDateBeg As String, ByVal QuarantineDateEnd As String, ByVal Status As String)
            ' This passes all seven filters through unchanged and supplies Nothing as the user
            ' state, leaving the eight-argument overload to wire up the completion callback and
            ' start the call.
            Me.GetBankExceptionsAsync(BenefitNumber, ExceptionReason, PaidDateBeg, PaidDateEnd, QuarantineDateBeg, QuarantineDateEnd, Status, Nothing)
        End Sub
        
    End Class
    
End Namespace
