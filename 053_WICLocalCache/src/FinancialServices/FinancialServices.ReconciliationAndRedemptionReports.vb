' Wraps eight report and lookup operations of a remote SOAP service as client calls, and each call
' returns the service's reply as one string. Every operation comes in three forms that share one
' wire definition: a blocking call, a Begin/End pair built on IAsyncResult, and an event-based
' Async call whose completion goes through a private handler into a public Completed event. All
' three forms pass the operation name to the base SoapHttpClientProtocol. The base class finds the
' synchronous method with that name and uses its SoapDocumentMethodAttribute and compression
' extension attribute to build the request. The only state shared between calls is one completion
' delegate per operation, created on first use and reused by every later Async call for that
' operation.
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
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FinancialServices/GetFIReconciliationExcReportDataForU"& _ 
            "I", RequestNamespace:="http://tempuri.org/Wic.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Wic.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetFIReconciliationExcReportDataForUI(ByVal BenefitNumber As String, ByVal ExceptionReason As String, ByVal PaidDateBeg As String, ByVal PaidDateEnd As String, ByVal QuarantineDateBeg As String, ByVal QuarantineDateEnd As String, ByVal Status As String) As String
            ' Invoke blocks until the reply arrives. The argument array must follow this method's
            ' parameter order, because the base class looks up this method by the name
            ' "GetFIReconciliationExcReportDataForUI" and writes each value under the parameter
            ' name in the same position. The SOAP action in the attribute is split into two string
            ' pieces joined with &, and together they spell the full operation name. All seven
            ' filters, dates included, are sent as plain text and are neither parsed nor checked
            ' here.
            Dim results() As Object = Me.Invoke("GetFIReconciliationExcReportDataForUI", New Object() {BenefitNumber, ExceptionReason, PaidDateBeg, PaidDateEnd, QuarantineDateBeg, QuarantineDateEnd, Status})
            ' results(0) holds the operation's return value. A nil reply element deserializes to
            ' Nothing, and CType passes that through as a Nothing string instead of throwing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetFIReconciliationExcReportDataForUI(ByVal BenefitNumber As String, ByVal ExceptionReason As String, ByVal PaidDateBeg As String, ByVal PaidDateEnd As String, ByVal QuarantineDateBeg As String, ByVal QuarantineDateEnd As String, ByVal Status As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the same seven-value request without blocking. The callback runs once the
            ' reply is ready, and asyncState comes back through the returned IAsyncResult's
            ' AsyncState.
            Return Me.BeginInvoke("GetFIReconciliationExcReportDataForUI", New Object() {BenefitNumber, ExceptionReason, PaidDateBeg, PaidDateEnd, QuarantineDateBeg, QuarantineDateEnd, Status}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetFIReconciliationExcReportDataForUI(ByVal asyncResult As System.IAsyncResult) As String
            ' The IAsyncResult must be the one returned by the matching Begin call. EndInvoke
            ' waits if the request is still running, and it rethrows here any fault or transport
            ' error that the request hit.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetFIReconciliationExcReportDataForUIAsync(ByVal BenefitNumber As String, ByVal ExceptionReason As String, ByVal PaidDateBeg As String, ByVal PaidDateEnd As String, ByVal QuarantineDateBeg As String, ByVal QuarantineDateEnd As String, ByVal Status As String)
            ' Shorter overload that sends Nothing as userState, so a Completed handler cannot tell
            ' this request apart from others started the same way.
            Me.GetFIReconciliationExcReportDataForUIAsync(BenefitNumber, ExceptionReason, PaidDateBeg, PaidDateEnd, QuarantineDateBeg, QuarantineDateEnd, Status, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetFIReconciliationExcReportDataForUIAsync(ByVal BenefitNumber As String, ByVal ExceptionReason As String, ByVal PaidDateBeg As String, ByVal PaidDateEnd As String, ByVal QuarantineDateBeg As String, ByVal QuarantineDateEnd As String, ByVal Status As String, ByVal userState As Object)
            ' The completion delegate is built only on the first Async call and kept in the field,
            ' so later calls reuse the same instance instead of allocating a new one each time.
            If (Me.GetFIReconciliationExcReportDataForUIOperationCompleted Is Nothing) Then
                Me.GetFIReconciliationExcReportDataForUIOperationCompleted = AddressOf Me.OnGetFIReconciliationExcReportDataForUIOperationCompleted
            End If
            ' InvokeAsync returns at once. When the reply arrives, the base class calls the stored
            ' delegate with an InvokeCompletedEventArgs, posted to the synchronization context
            ' that was current when this call was made, such as a UI thread.
            Me.InvokeAsync("GetFIReconciliationExcReportDataForUI", New Object() {BenefitNumber, ExceptionReason, PaidDateBeg, PaidDateEnd, QuarantineDateBeg, QuarantineDateEnd, Status}, Me.GetFIReconciliationExcReportDataForUIOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the base class's untyped completion callback into the typed public event for this
        ''' operation.
        ''' </summary>
        Private Sub OnGetFIReconciliationExcReportDataForUIOperationCompleted(ByVal arg As Object)
            ' GetFIReconciliationExcReportDataForUICompletedEvent is the event's backing delegate.
            ' When no handler is attached, the reply is dropped without building event args, and
            ' that includes any error it carried.
            If (Not (Me.GetFIReconciliationExcReportDataForUICompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied unchanged into the typed
                ' args. A handler learns that a request failed or was cancelled only through these
                ' args, never through an exception.
                RaiseEvent GetFIReconciliationExcReportDataForUICompleted(Me, New GetFIReconciliationExcReportDataForUICompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FinancialServices/GetFIReconciliationSumReportData", RequestNamespace:="http://tempuri.org/Wic.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Wic.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetFIReconciliationSumReportData(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedYearMonth As String, ByVal reportHeading As String) As String
            ' Three values go out in the order invokedFrom, selectedYearMonth, reportHeading. The
            ' XML serializer writes the enum as its member name, not its number.
            Dim results() As Object = Me.Invoke("GetFIReconciliationSumReportData", New Object() {invokedFrom, selectedYearMonth, reportHeading})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetFIReconciliationSumReportData(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedYearMonth As String, ByVal reportHeading As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin form must repeat the synchronous argument order exactly. If reportHeading
            ' and selectedYearMonth were swapped here, each string would be sent under the other's
            ' element name with no error raised.
            Return Me.BeginInvoke("GetFIReconciliationSumReportData", New Object() {invokedFrom, selectedYearMonth, reportHeading}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetFIReconciliationSumReportData(ByVal asyncResult As System.IAsyncResult) As String
            ' Same contract as the other End methods: pass the IAsyncResult from
            ' BeginGetFIReconciliationSumReportData, and expect faults to be rethrown here rather
            ' than returned.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetFIReconciliationSumReportDataAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedYearMonth As String, ByVal reportHeading As String)
            ' Forwards with a Nothing userState. Callers that run several summary requests at once
            ' should use the four-argument overload and pass a distinct state object.
            Me.GetFIReconciliationSumReportDataAsync(invokedFrom, selectedYearMonth, reportHeading, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetFIReconciliationSumReportDataAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedYearMonth As String, ByVal reportHeading As String, ByVal userState As Object)
            ' Creates the delegate for this operation on first use only. The field belongs to this
            ' operation alone, so completions of different operations never share a handler.
            If (Me.GetFIReconciliationSumReportDataOperationCompleted Is Nothing) Then
                Me.GetFIReconciliationSumReportDataOperationCompleted = AddressOf Me.OnGetFIReconciliationSumReportDataOperationCompleted
            End If
            ' The userState given here comes back unchanged in the Completed args, which lets a
            ' handler match a reply to the month and heading that requested it.
            Me.InvokeAsync("GetFIReconciliationSumReportData", New Object() {invokedFrom, selectedYearMonth, reportHeading}, Me.GetFIReconciliationSumReportDataOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetFIReconciliationSumReportDataOperationCompleted(ByVal arg As Object)
            ' Skips building the args when nothing has subscribed to
            ' GetFIReconciliationSumReportDataCompleted.
            If (Not (Me.GetFIReconciliationSumReportDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The cast to InvokeCompletedEventArgs holds because the base class always passes
                ' that type to the completion delegate it was given.
                RaiseEvent GetFIReconciliationSumReportDataCompleted(Me, New GetFIReconciliationSumReportDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FinancialServices/GetFundManagementSummaryReportData", RequestNamespace:="http://tempuri.org/Wic.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Wic.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetFundManagementSummaryReportData(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedFederalFiscalYear As String, ByVal selectedNaturalAccount As Integer, ByVal naturalAccountName As String, ByVal reportHeading As String) As String
            ' Five values in signature order. selectedNaturalAccount is an Integer, so a value of
            ' 0 is still sent as 0 and never left out. For example, account 0 with name "X" sends
            ' the elements in the order invokedFrom, selectedFederalFiscalYear, 0, "X",
            ' reportHeading.
            Dim results() As Object = Me.Invoke("GetFundManagementSummaryReportData", New Object() {invokedFrom, selectedFederalFiscalYear, selectedNaturalAccount, naturalAccountName, reportHeading})
            ' The fund summary comes back as a single string in the first result slot, read the
            ' same way as the other operations.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetFundManagementSummaryReportData(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedFederalFiscalYear As String, ByVal selectedNaturalAccount As Integer, ByVal naturalAccountName As String, ByVal reportHeading As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form of the fund summary. The five-element array must keep the Integer at
            ' index 2, or serialization would pair it with a string parameter.
            Return Me.BeginInvoke("GetFundManagementSummaryReportData", New Object() {invokedFrom, selectedFederalFiscalYear, selectedNaturalAccount, naturalAccountName, reportHeading}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetFundManagementSummaryReportData(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the fund summary request finishes, if it has not already, and returns
            ' its string or rethrows its error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetFundManagementSummaryReportDataAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedFederalFiscalYear As String, ByVal selectedNaturalAccount As Integer, ByVal naturalAccountName As String, ByVal reportHeading As String)
            ' Convenience overload that has no request identity, because userState is Nothing.
            Me.GetFundManagementSummaryReportDataAsync(invokedFrom, selectedFederalFiscalYear, selectedNaturalAccount, naturalAccountName, reportHeading, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetFundManagementSummaryReportDataAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedFederalFiscalYear As String, ByVal selectedNaturalAccount As Integer, ByVal naturalAccountName As String, ByVal reportHeading As String, ByVal userState As Object)
            ' Lazy, one-time setup of the completion delegate, the same pattern every Async
            ' operation in this class follows.
            If (Me.GetFundManagementSummaryReportDataOperationCompleted Is Nothing) Then
                Me.GetFundManagementSummaryReportDataOperationCompleted = AddressOf Me.OnGetFundManagementSummaryReportDataOperationCompleted
            End If
            ' Starts the fund summary request and returns before any reply exists. The result is
            ' delivered only through GetFundManagementSummaryReportDataCompleted.
            Me.InvokeAsync("GetFundManagementSummaryReportData", New Object() {invokedFrom, selectedFederalFiscalYear, selectedNaturalAccount, naturalAccountName, reportHeading}, Me.GetFundManagementSummaryReportDataOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetFundManagementSummaryReportDataOperationCompleted(ByVal arg As Object)
            ' A reply that arrives with no subscriber attached is discarded.
            If (Not (Me.GetFundManagementSummaryReportDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the base class's completion data in the fund-summary args type so handlers
                ' get it typed.
                RaiseEvent GetFundManagementSummaryReportDataCompleted(Me, New GetFundManagementSummaryReportDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FinancialServices/GetAllRebateSuppliers", RequestNamespace:="http://tempuri.org/Wic.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Wic.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetAllRebateSuppliers() As String
            ' New Object(-1) {} is an array with upper bound -1, so it has zero elements, which
            ' matches this operation's empty parameter list. The request body then carries only
            ' the wrapper element named after the operation.
            Dim results() As Object = Me.Invoke("GetAllRebateSuppliers", New Object(-1) {})
            ' The supplier list is returned as one string in results(0).
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetAllRebateSuppliers(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' No arguments are sent, so only the callback and its state differ from one call to
            ' the next.
            Return Me.BeginInvoke("GetAllRebateSuppliers", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetAllRebateSuppliers(ByVal asyncResult As System.IAsyncResult) As String
            ' Pairs with BeginGetAllRebateSuppliers. Calling it with an IAsyncResult from a
            ' different operation's Begin method would try to read the wrong reply.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetAllRebateSuppliersAsync()
            ' The parameterless overload passes Nothing as userState, the only argument this
            ' operation's Async form takes.
            Me.GetAllRebateSuppliersAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetAllRebateSuppliersAsync(ByVal userState As Object)
            ' Creates the supplier-list completion delegate once and stores it for reuse.
            If (Me.GetAllRebateSuppliersOperationCompleted Is Nothing) Then
                Me.GetAllRebateSuppliersOperationCompleted = AddressOf Me.OnGetAllRebateSuppliersOperationCompleted
            End If
            ' Posts the empty-argument request. Completion arrives through
            ' OnGetAllRebateSuppliersOperationCompleted.
            Me.InvokeAsync("GetAllRebateSuppliers", New Object(-1) {}, Me.GetAllRebateSuppliersOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAllRebateSuppliersOperationCompleted(ByVal arg As Object)
            ' With no handlers on GetAllRebateSuppliersCompleted, the supplier list is thrown
            ' away.
            If (Not (Me.GetAllRebateSuppliersCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled travel in the args alongside Results, so a handler has to
                ' look at them before it can rely on the supplier data.
                RaiseEvent GetAllRebateSuppliersCompleted(Me, New GetAllRebateSuppliersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FinancialServices/GetSupplierRebateReportData", RequestNamespace:="http://tempuri.org/Wic.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Wic.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetSupplierRebateReportData(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedYearMonth As String, ByVal selectedSupplierId As Integer, ByVal reportHeading As String, ByVal includeChecks As Boolean, ByVal includeEbt As Boolean) As String
            ' Six values in signature order. includeChecks and includeEbt are Booleans sent as
            ' true or false, so a call with both set to False still sends both flags. For example,
            ' supplier 12 with includeChecks True and includeEbt False puts 12 at index 2, True at
            ' index 4 and False at index 5.
            Dim results() As Object = Me.Invoke("GetSupplierRebateReportData", New Object() {invokedFrom, selectedYearMonth, selectedSupplierId, reportHeading, includeChecks, includeEbt})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetSupplierRebateReportData(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedYearMonth As String, ByVal selectedSupplierId As Integer, ByVal reportHeading As String, ByVal includeChecks As Boolean, ByVal includeEbt As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin array must match the synchronous one slot for slot. Swapping the two
            ' Booleans would silently swap the check and EBT flags on the server.
            Return Me.BeginInvoke("GetSupplierRebateReportData", New Object() {invokedFrom, selectedYearMonth, selectedSupplierId, reportHeading, includeChecks, includeEbt}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetSupplierRebateReportData(ByVal asyncResult As System.IAsyncResult) As String
            ' Ends the supplier rebate request started by BeginGetSupplierRebateReportData and
            ' rethrows any failure from it.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetSupplierRebateReportDataAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedYearMonth As String, ByVal selectedSupplierId As Integer, ByVal reportHeading As String, ByVal includeChecks As Boolean, ByVal includeEbt As Boolean)
            ' Forwards all six report values with a Nothing userState.
            Me.GetSupplierRebateReportDataAsync(invokedFrom, selectedYearMonth, selectedSupplierId, reportHeading, includeChecks, includeEbt, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetSupplierRebateReportDataAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedYearMonth As String, ByVal selectedSupplierId As Integer, ByVal reportHeading As String, ByVal includeChecks As Boolean, ByVal includeEbt As Boolean, ByVal userState As Object)
            ' Creates the supplier rebate completion delegate once per client instance.
            If (Me.GetSupplierRebateReportDataOperationCompleted Is Nothing) Then
                Me.GetSupplierRebateReportDataOperationCompleted = AddressOf Me.OnGetSupplierRebateReportDataOperationCompleted
            End If
            ' Same six-value array as the synchronous form. The request is tracked by the base
            ' class until its completion delegate fires.
            Me.InvokeAsync("GetSupplierRebateReportData", New Object() {invokedFrom, selectedYearMonth, selectedSupplierId, reportHeading, includeChecks, includeEbt}, Me.GetSupplierRebateReportDataOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetSupplierRebateReportDataOperationCompleted(ByVal arg As Object)
            ' The event check keeps the args from being built when no one is listening.
            If (Not (Me.GetSupplierRebateReportDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Hands the supplier rebate result and its status to subscribers of
                ' GetSupplierRebateReportDataCompleted.
                RaiseEvent GetSupplierRebateReportDataCompleted(Me, New GetSupplierRebateReportDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FinancialServices/GetAverageCostPerFITypeReportData", RequestNamespace:="http://tempuri.org/Wic.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Wic.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetAverageCostPerFITypeReportData(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedYearMonth As String, ByVal reportBy As StateOfficeReportEnum, ByVal agencyId As String, ByVal clinicId As String, ByVal reportHeading As String) As String
            ' reportBy is a StateOfficeReportEnum sent by member name, while agencyId and clinicId
            ' are sent as strings whatever reportBy holds. The service, not this method, decides
            ' which of them it uses. Order: invokedFrom, selectedYearMonth, reportBy, agencyId,
            ' clinicId, reportHeading.
            Dim results() As Object = Me.Invoke("GetAverageCostPerFITypeReportData", New Object() {invokedFrom, selectedYearMonth, reportBy, agencyId, clinicId, reportHeading})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetAverageCostPerFITypeReportData(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedYearMonth As String, ByVal reportBy As StateOfficeReportEnum, ByVal agencyId As String, ByVal clinicId As String, ByVal reportHeading As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form of the average-cost report. The two enum values must stay at indexes 0
            ' and 2.
            Return Me.BeginInvoke("GetAverageCostPerFITypeReportData", New Object() {invokedFrom, selectedYearMonth, reportBy, agencyId, clinicId, reportHeading}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetAverageCostPerFITypeReportData(ByVal asyncResult As System.IAsyncResult) As String
            ' Collects the average-cost result or the error raised by its request.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetAverageCostPerFITypeReportDataAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedYearMonth As String, ByVal reportBy As StateOfficeReportEnum, ByVal agencyId As String, ByVal clinicId As String, ByVal reportHeading As String)
            ' Passes Nothing as userState after the six report arguments.
            Me.GetAverageCostPerFITypeReportDataAsync(invokedFrom, selectedYearMonth, reportBy, agencyId, clinicId, reportHeading, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetAverageCostPerFITypeReportDataAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedYearMonth As String, ByVal reportBy As StateOfficeReportEnum, ByVal agencyId As String, ByVal clinicId As String, ByVal reportHeading As String, ByVal userState As Object)
            ' Creates the average-cost completion delegate only when the field is still empty.
            If (Me.GetAverageCostPerFITypeReportDataOperationCompleted Is Nothing) Then
                Me.GetAverageCostPerFITypeReportDataOperationCompleted = AddressOf Me.OnGetAverageCostPerFITypeReportDataOperationCompleted
            End If
            ' Starts the average-cost request. Its reply is raised later through
            ' GetAverageCostPerFITypeReportDataCompleted.
            Me.InvokeAsync("GetAverageCostPerFITypeReportData", New Object() {invokedFrom, selectedYearMonth, reportBy, agencyId, clinicId, reportHeading}, Me.GetAverageCostPerFITypeReportDataOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAverageCostPerFITypeReportDataOperationCompleted(ByVal arg As Object)
            ' No subscriber means the average-cost reply is ignored.
            If (Not (Me.GetAverageCostPerFITypeReportDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds the typed args from the four completion values in the same order as every
                ' other handler in this class.
                RaiseEvent GetAverageCostPerFITypeReportDataCompleted(Me, New GetAverageCostPerFITypeReportDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FinancialServices/GetFIRejectedForPaymentReportData", RequestNamespace:="http://tempuri.org/Wic.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Wic.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetFIRejectedForPaymentReportData(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedYearMonth As String, ByVal reportHeading As String) As String
            ' Three values, ordered invokedFrom, selectedYearMonth, reportHeading, the same shape
            ' as the reconciliation summary but sent under a different operation name.
            Dim results() As Object = Me.Invoke("GetFIRejectedForPaymentReportData", New Object() {invokedFrom, selectedYearMonth, reportHeading})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetFIRejectedForPaymentReportData(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedYearMonth As String, ByVal reportHeading As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form of the rejected-for-payment report, with the same three-value array.
            Return Me.BeginInvoke("GetFIRejectedForPaymentReportData", New Object() {invokedFrom, selectedYearMonth, reportHeading}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetFIRejectedForPaymentReportData(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for and returns the rejected-for-payment result, or rethrows the failure that
            ' ended it.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetFIRejectedForPaymentReportDataAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedYearMonth As String, ByVal reportHeading As String)
            ' No-state overload of the rejected-for-payment Async call.
            Me.GetFIRejectedForPaymentReportDataAsync(invokedFrom, selectedYearMonth, reportHeading, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetFIRejectedForPaymentReportDataAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedYearMonth As String, ByVal reportHeading As String, ByVal userState As Object)
            ' Creates the rejected-for-payment completion delegate on first use.
            If (Me.GetFIRejectedForPaymentReportDataOperationCompleted Is Nothing) Then
                Me.GetFIRejectedForPaymentReportDataOperationCompleted = AddressOf Me.OnGetFIRejectedForPaymentReportDataOperationCompleted
            End If
            ' The stored delegate, not a new one, is handed to InvokeAsync on every call.
            Me.InvokeAsync("GetFIRejectedForPaymentReportData", New Object() {invokedFrom, selectedYearMonth, reportHeading}, Me.GetFIRejectedForPaymentReportDataOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetFIRejectedForPaymentReportDataOperationCompleted(ByVal arg As Object)
            ' Skipped entirely when GetFIRejectedForPaymentReportDataCompleted has no handlers.
            If (Not (Me.GetFIRejectedForPaymentReportDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Delivers the rejected-for-payment result and status to handlers.
                RaiseEvent GetFIRejectedForPaymentReportDataCompleted(Me, New GetFIRejectedForPaymentReportDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FinancialServices/GetFIRedemptionSummaryReportData", RequestNamespace:="http://tempuri.org/Wic.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Wic.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetFIRedemptionSummaryReportData(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonthYear As String, ByVal reportHeading As String) As String
            ' The second parameter here is named selectedMonthYear, not selectedYearMonth as in
            ' the other reports, and it goes on the wire under this method's name for it. Whatever
            ' text the caller passes is sent unchanged.
            Dim results() As Object = Me.Invoke("GetFIRedemptionSummaryReportData", New Object() {invokedFrom, selectedMonthYear, reportHeading})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetFIRedemptionSummaryReportData(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonthYear As String, ByVal reportHeading As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form of the redemption summary, with invokedFrom, selectedMonthYear and
            ' reportHeading in that order.
            Return Me.BeginInvoke("GetFIRedemptionSummaryReportData", New Object() {invokedFrom, selectedMonthYear, reportHeading}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetFIRedemptionSummaryReportData(ByVal asyncResult As System.IAsyncResult) As String
            ' Ends the redemption summary request and returns its string.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetFIRedemptionSummaryReportDataAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonthYear As String, ByVal reportHeading As String)
            ' Forwards to the four-argument overload with Nothing as userState.
            Me.GetFIRedemptionSummaryReportDataAsync(invokedFrom, selectedMonthYear, reportHeading, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetFIRedemptionSummaryReportDataAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonthYear As String, ByVal reportHeading As String, ByVal userState As Object)
            ' Creates the redemption summary completion delegate only on the first Async call.
            If (Me.GetFIRedemptionSummaryReportDataOperationCompleted Is Nothing) Then
                Me.GetFIRedemptionSummaryReportDataOperationCompleted = AddressOf Me.OnGetFIRedemptionSummaryReportDataOperationCompleted
            End If
            ' Sends the redemption summary request in the background. The reply comes back through
            ' OnGetFIRedemptionSummaryReportDataOperationCompleted.
            Me.InvokeAsync("GetFIRedemptionSummaryReportData", New Object() {invokedFrom, selectedMonthYear, reportHeading}, Me.GetFIRedemptionSummaryReportDataOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetFIRedemptionSummaryReportDataOperationCompleted(ByVal arg As Object)
            ' If nothing subscribes to GetFIRedemptionSummaryReportDataCompleted, the reply and
            ' any error in it are dropped.
            If (Not (Me.GetFIRedemptionSummaryReportDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the typed redemption summary event with the result, error, cancel flag
                ' and the caller's userState.
                RaiseEvent GetFIRedemptionSummaryReportDataCompleted(Me, New GetFIRedemptionSummaryReportDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
