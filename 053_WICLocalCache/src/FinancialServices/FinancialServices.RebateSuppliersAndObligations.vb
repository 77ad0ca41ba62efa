' Client-side SOAP proxy calls for a remote financial service: rebate suppliers and agreement
' items, funds and accounts, accounting periods, food-obligation report data, and checks for
' whether a product or supplier is in use. Each operation can be called three ways, and all three
' go through the SoapHttpClientProtocol base class: a blocking call through Invoke, a Begin/End
' pair through BeginInvoke and EndInvoke, and an event-based Async overload through InvokeAsync.
' In every style the arguments are packed into an object array in declaration order. The blocking
' and End methods read their result from element 0 of the array that comes back. Each Async
' overload caches its completion delegate in a field the first time it runs; that delegate's
' private method then raises the matching Completed event.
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
        Public Overloads Sub GetRebateAgreementItemRxsAsync(ByVal supplierId As Integer, ByVal agreementId As Integer)
            ' Passes Nothing as userState, so the Completed event reports Nothing as UserState and
            ' a handler cannot match the event to this particular request; use the other overload
            ' when several requests may be outstanding at once.
            Me.GetRebateAgreementItemRxsAsync(supplierId, agreementId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetRebateAgreementItemRxsAsync(ByVal supplierId As Integer, ByVal agreementId As Integer, ByVal userState As Object)
            ' The delegate is built once and stored in the field, and every later call reuses that
            ' same instance; the check only avoids allocating it again and does not change which
            ' method handles completion.
            If (Me.GetRebateAgreementItemRxsOperationCompleted Is Nothing) Then
                Me.GetRebateAgreementItemRxsOperationCompleted = AddressOf Me.OnGetRebateAgreementItemRxsOperationCompleted
            End If
            ' The operation name must exactly match the name of a method of this class, because
            ' the base class looks that method up by name and reads its SOAP attributes to build
            ' the request. The two integers are serialized by position: supplierId first, then
            ' agreementId.
            Me.InvokeAsync("GetRebateAgreementItemRxs", New Object() {supplierId, agreementId}, Me.GetRebateAgreementItemRxsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Called by the base class when the InvokeAsync request finishes. The base class routes it
        ''' through the AsyncOperation created for the call, so in a Windows Forms or WPF
        ''' application the event is raised on the thread that started the call.
        ''' </summary>
        Private Sub OnGetRebateAgreementItemRxsOperationCompleted(ByVal arg As Object)
            ' GetRebateAgreementItemRxsCompletedEvent is the hidden backing field that Visual
            ' Basic generates for the GetRebateAgreementItemRxsCompleted event. It is Nothing
            ' while no handler is attached, and in that case the result and any error are
            ' discarded without notice.
            If (Not (Me.GetRebateAgreementItemRxsCompletedEvent) Is Nothing) Then
                ' InvokeAsync gives its callback an InvokeCompletedEventArgs. That object carries
                ' the raw result array, any exception, the cancelled flag and the caller's
                ' userState.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' All four values are forwarded unchanged. Results is the whole object array, not
                ' only element 0, so picking out the return value is left to the event-args type.
                RaiseEvent GetRebateAgreementItemRxsCompleted(Me, New GetRebateAgreementItemRxsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FinancialServices/GetRebateSupplierListItems", RequestNamespace:="http://tempuri.org/Wic.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Wic.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetRebateSupplierListItems() As <System.Xml.Serialization.XmlElementAttribute("GetRebateSupplierListItemsResult")> String
            ' New Object(-1) {} creates an array with upper bound -1, which means zero elements
            ' and matches the operation's empty parameter list. Invoke blocks until the response
            ' arrives and throws a SoapException if the service answers with a fault.
            Dim results() As Object = Me.Invoke("GetRebateSupplierListItems", New Object(-1) {})
            ' Element 0 holds the deserialized return value. If the response carries no value it
            ' is Nothing, and CType then yields Nothing rather than an empty string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetRebateSupplierListItems(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The attributes on GetRebateSupplierListItems, including
            ' CompressionSoapExtensionAttribute, also govern this Begin form and the Async
            ' overloads. They pass the same operation name, so the base class reads the attributes
            ' from that method. This call returns at once; the callback runs when the response
            ' arrives.
            Return Me.BeginInvoke("GetRebateSupplierListItems", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetRebateSupplierListItems(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks if the call has not finished yet. Any transport error or SOAP fault from the
            ' call is thrown here, not from BeginGetRebateSupplierListItems, so error handling
            ' belongs around this call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetRebateSupplierListItemsAsync()
            ' Convenience overload; it gives up the ability to tell overlapping requests apart,
            ' for the same reason as the other Nothing-forwarding overloads.
            Me.GetRebateSupplierListItemsAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetRebateSupplierListItemsAsync(ByVal userState As Object)
            ' Uses its own cached delegate field, so completions of this operation can never be
            ' routed to another operation's handler.
            If (Me.GetRebateSupplierListItemsOperationCompleted Is Nothing) Then
                Me.GetRebateSupplierListItemsOperationCompleted = AddressOf Me.OnGetRebateSupplierListItemsOperationCompleted
            End If
            ' The empty array again stands for "no parameters". A userState that is not Nothing
            ' must not be shared with another call still running on this instance, because the
            ' base class tracks outstanding calls by that object and rejects a duplicate.
            Me.InvokeAsync("GetRebateSupplierListItems", New Object(-1) {}, Me.GetRebateSupplierListItemsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetRebateSupplierListItemsOperationCompleted(ByVal arg As Object)
            ' With no subscriber, the supplier list and any error from the call are dropped.
            If (Not (Me.GetRebateSupplierListItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetRebateSupplierListItemsCompleted(Me, New GetRebateSupplierListItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FinancialServices/GetRebateSupplierInfo", RequestNamespace:="http://tempuri.org/Wic.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Wic.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetRebateSupplierInfo(ByVal supplierId As Integer) As <System.Xml.Serialization.XmlElementAttribute("GetRebateSupplierInfoResult")> String
            ' This operation sends one integer. With the Wrapped parameter style, that integer
            ' becomes a child element named after the parameter, inside a wrapper element named
            ' after the operation, so renaming supplierId would change what goes over the wire.
            ' Listing CompressionSoapExtensionAttribute second has no effect, because attribute
            ' order is not significant.
            Dim results() As Object = Me.Invoke("GetRebateSupplierInfo", New Object() {supplierId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetRebateSupplierInfo(ByVal supplierId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' supplierId is boxed into the array when this method is called, so changing the
            ' caller's variable afterwards cannot alter the request.
            Return Me.BeginInvoke("GetRebateSupplierInfo", New Object() {supplierId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetRebateSupplierInfo(ByVal asyncResult As System.IAsyncResult) As String
            ' Must receive the IAsyncResult returned by BeginGetRebateSupplierInfo. The string is
            ' taken from element 0 exactly as in the blocking form, so both paths convert the
            ' result the same way.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetRebateSupplierInfoAsync(ByVal supplierId As Integer)
            ' Forwards with Nothing, so the Completed event for this overload always reports a
            ' Nothing UserState.
            Me.GetRebateSupplierInfoAsync(supplierId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetRebateSupplierInfoAsync(ByVal supplierId As Integer, ByVal userState As Object)
            If (Me.GetRebateSupplierInfoOperationCompleted Is Nothing) Then
                Me.GetRebateSupplierInfoOperationCompleted = AddressOf Me.OnGetRebateSupplierInfoOperationCompleted
            End If
            ' The single-element array mirrors the blocking call; each of the three calling styles
            ' builds its own copy, and all three must stay in the same order as the method's
            ' parameters.
            Me.InvokeAsync("GetRebateSupplierInfo", New Object() {supplierId}, Me.GetRebateSupplierInfoOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetRebateSupplierInfoOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetRebateSupplierInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Cancelled is True when the call was stopped through CancelAsync with this call's
                ' userState. Handlers should check Error and Cancelled before using the result.
                RaiseEvent GetRebateSupplierInfoCompleted(Me, New GetRebateSupplierInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FinancialServices/GetFinancialsMaster", RequestNamespace:="http://tempuri.org/Wic.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Wic.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFinancialsMaster(ByVal getFunds As Boolean, ByVal getFinancialAccounts As Boolean, ByVal getFundFinancialAccounts As Boolean, ByVal getNaturalAccounts As Boolean, ByVal getAccountingPeriods As Boolean) As <System.Xml.Serialization.XmlElementAttribute("GetFinancialsMasterResult")> String
            ' The five flags map to parameters by position. For example, New Object() {True,
            ' False, False, False, True} sends getFunds and getAccountingPeriods as true and the
            ' other three as false. All five share the Boolean type, so putting the array in a
            ' different order from the signature would silently swap flags.
            Dim results() As Object = Me.Invoke("GetFinancialsMaster", New Object() {getFunds, getFinancialAccounts, getFundFinancialAccounts, getNaturalAccounts, getAccountingPeriods})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetFinancialsMaster(ByVal getFunds As Boolean, ByVal getFinancialAccounts As Boolean, ByVal getFundFinancialAccounts As Boolean, ByVal getNaturalAccounts As Boolean, ByVal getAccountingPeriods As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The same five-element array as the blocking call, built separately; a change to the
            ' parameter list has to be made in all three calling styles.
            Return Me.BeginInvoke("GetFinancialsMaster", New Object() {getFunds, getFinancialAccounts, getFundFinancialAccounts, getNaturalAccounts, getAccountingPeriods}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetFinancialsMaster(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The result conversion matches GetFinancialsMaster, so a response with no value gives
            ' Nothing here as well.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetFinancialsMasterAsync(ByVal getFunds As Boolean, ByVal getFinancialAccounts As Boolean, ByVal getFundFinancialAccounts As Boolean, ByVal getNaturalAccounts As Boolean, ByVal getAccountingPeriods As Boolean)
            ' With a Nothing userState, two overlapping master-data requests started through this
            ' overload cannot be told apart when their Completed events arrive.
            Me.GetFinancialsMasterAsync(getFunds, getFinancialAccounts, getFundFinancialAccounts, getNaturalAccounts, getAccountingPeriods, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetFinancialsMasterAsync(ByVal getFunds As Boolean, ByVal getFinancialAccounts As Boolean, ByVal getFundFinancialAccounts As Boolean, ByVal getNaturalAccounts As Boolean, ByVal getAccountingPeriods As Boolean, ByVal userState As Object)
            If (Me.GetFinancialsMasterOperationCompleted Is Nothing) Then
                Me.GetFinancialsMasterOperationCompleted = AddressOf Me.OnGetFinancialsMasterOperationCompleted
            End If
            ' The flags and userState are captured at call time; starting a second request with
            ' the same non-Nothing userState before the first completes is rejected by the base
            ' class.
            Me.InvokeAsync("GetFinancialsMaster", New Object() {getFunds, getFinancialAccounts, getFundFinancialAccounts, getNaturalAccounts, getAccountingPeriods}, Me.GetFinancialsMasterOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetFinancialsMasterOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetFinancialsMasterCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A handler attached after the call started still receives this event, because the
                ' backing field is read when the response arrives, not when the request is sent.
                RaiseEvent GetFinancialsMasterCompleted(Me, New GetFinancialsMasterCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FinancialServices/GetSortedAccountingPeriods", RequestNamespace:="http://tempuri.org/Wic.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Wic.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSortedAccountingPeriods(ByVal sortOrder As String) As <System.Xml.Serialization.XmlElementAttribute("GetSortedAccountingPeriodsResult")> String
            ' sortOrder is sent as-is; nothing here checks its text, so whether a value is
            ' accepted is decided entirely by the service.
            Dim results() As Object = Me.Invoke("GetSortedAccountingPeriods", New Object() {sortOrder})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetSortedAccountingPeriods(ByVal sortOrder As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same single-string array as the blocking call; the callback must call
            ' EndGetSortedAccountingPeriods to get the sorted result or the exception.
            Return Me.BeginInvoke("GetSortedAccountingPeriods", New Object() {sortOrder}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetSortedAccountingPeriods(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Reads element 0 just like GetSortedAccountingPeriods, so the blocking and Begin/End
            ' forms return identical values for the same response.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetSortedAccountingPeriodsAsync(ByVal sortOrder As String)
            Me.GetSortedAccountingPeriodsAsync(sortOrder, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetSortedAccountingPeriodsAsync(ByVal sortOrder As String, ByVal userState As Object)
            If (Me.GetSortedAccountingPeriodsOperationCompleted Is Nothing) Then
                Me.GetSortedAccountingPeriodsOperationCompleted = AddressOf Me.OnGetSortedAccountingPeriodsOperationCompleted
            End If
            ' The operation name must stay in step with the GetSortedAccountingPeriods method
            ' name, or the base class will not find the method's SOAP attributes.
            Me.InvokeAsync("GetSortedAccountingPeriods", New Object() {sortOrder}, Me.GetSortedAccountingPeriodsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetSortedAccountingPeriodsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetSortedAccountingPeriodsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The handler receives the raw result array through the event args; an exception
                ' from the service arrives in Error instead of being thrown.
                RaiseEvent GetSortedAccountingPeriodsCompleted(Me, New GetSortedAccountingPeriodsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FinancialServices/SaveRebateAgreementItemRxs", RequestNamespace:="http://tempuri.org/Wic.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Wic.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveRebateAgreementItemRxs(ByVal rebateAgreementItemRxs As String) As <System.Xml.Serialization.XmlElementAttribute("SaveRebateAgreementItemRxsResult")> String
            ' The whole set of agreement items travels as one string argument, and a string comes
            ' back. The proxy parses neither, so their format is agreed only between the caller
            ' and the service.
            Dim results() As Object = Me.Invoke("SaveRebateAgreementItemRxs", New Object() {rebateAgreementItemRxs})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveRebateAgreementItemRxs(ByVal rebateAgreementItemRxs As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' A save started this way is complete only once EndSaveRebateAgreementItemRxs returns
            ' without throwing; a fault from the service surfaces there.
            Return Me.BeginInvoke("SaveRebateAgreementItemRxs", New Object() {rebateAgreementItemRxs}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveRebateAgreementItemRxs(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns whatever string the service sent back for the save, or Nothing if the
            ' response held no value.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveRebateAgreementItemRxsAsync(ByVal rebateAgreementItemRxs As String)
            ' A caller saving several batches at once should use the userState overload, so each
            ' Completed event can be matched to its batch.
            Me.SaveRebateAgreementItemRxsAsync(rebateAgreementItemRxs, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveRebateAgreementItemRxsAsync(ByVal rebateAgreementItemRxs As String, ByVal userState As Object)
            If (Me.SaveRebateAgreementItemRxsOperationCompleted Is Nothing) Then
                Me.SaveRebateAgreementItemRxsOperationCompleted = AddressOf Me.OnSaveRebateAgreementItemRxsOperationCompleted
            End If
            ' The payload string is placed in the array unchanged, so a large batch is sent as a
            ' single SOAP argument.
            Me.InvokeAsync("SaveRebateAgreementItemRxs", New Object() {rebateAgreementItemRxs}, Me.SaveRebateAgreementItemRxsOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveRebateAgreementItemRxsOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveRebateAgreementItemRxsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled from the save are passed on to the handler; with no handler
                ' attached, a failed save goes unreported.
                RaiseEvent SaveRebateAgreementItemRxsCompleted(Me, New SaveRebateAgreementItemRxsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FinancialServices/GetFoodObligationExpenditureReportData", RequestNamespace:="http://tempuri.org/Wic.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Wic.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetFoodObligationExpenditureReportData(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedYearMonth As String, ByVal reportType As StateOfficeReportEnum, ByVal AgencyId As String, ByVal ClinicId As String, ByVal reportHeading As String) As <System.Xml.Serialization.XmlElementAttribute("GetFoodObligationExpenditureReportDataResult")> String
            ' XmlSerializer by default sends the two enum arguments as their member names, so
            ' renaming a member of InvokedFromTypeEnum or StateOfficeReportEnum changes what is
            ' sent even if its numeric value stays the same. The six values go in declaration
            ' order; AgencyId and ClinicId are strings here, not integers.
            Dim results() As Object = Me.Invoke("GetFoodObligationExpenditureReportData", New Object() {invokedFrom, selectedYearMonth, reportType, AgencyId, ClinicId, reportHeading})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetFoodObligationExpenditureReportData(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedYearMonth As String, ByVal reportType As StateOfficeReportEnum, ByVal AgencyId As String, ByVal ClinicId As String, ByVal reportHeading As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The array must list the six values in the same order as the blocking call.
            ' selectedYearMonth, AgencyId, ClinicId and reportHeading are all strings, so a
            ' misordered entry would still compile.
            Return Me.BeginInvoke("GetFoodObligationExpenditureReportData", New Object() {invokedFrom, selectedYearMonth, reportType, AgencyId, ClinicId, reportHeading}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetFoodObligationExpenditureReportData(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The report data comes back as one string from element 0; shaping it for display is
            ' left to the caller.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetFoodObligationExpenditureReportDataAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedYearMonth As String, ByVal reportType As StateOfficeReportEnum, ByVal AgencyId As String, ByVal ClinicId As String, ByVal reportHeading As String)
            ' Forwards all six report arguments unchanged, adding a Nothing userState.
            Me.GetFoodObligationExpenditureReportDataAsync(invokedFrom, selectedYearMonth, reportType, AgencyId, ClinicId, reportHeading, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetFoodObligationExpenditureReportDataAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedYearMonth As String, ByVal reportType As StateOfficeReportEnum, ByVal AgencyId As String, ByVal ClinicId As String, ByVal reportHeading As String, ByVal userState As Object)
            If (Me.GetFoodObligationExpenditureReportDataOperationCompleted Is Nothing) Then
                Me.GetFoodObligationExpenditureReportDataOperationCompleted = AddressOf Me.OnGetFoodObligationExpenditureReportDataOperationCompleted
            End If
            ' Captures the six arguments at the moment of the call; changing the caller's
            ' variables afterwards does not affect the request.
            Me.InvokeAsync("GetFoodObligationExpenditureReportData", New Object() {invokedFrom, selectedYearMonth, reportType, AgencyId, ClinicId, reportHeading}, Me.GetFoodObligationExpenditureReportDataOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetFoodObligationExpenditureReportDataOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetFoodObligationExpenditureReportDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Delivered on the thread that started the call, so in a Windows Forms or WPF
                ' application a handler can update the UI directly.
                RaiseEvent GetFoodObligationExpenditureReportDataCompleted(Me, New GetFoodObligationExpenditureReportDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FinancialServices/GetObligationValueForOutstandingFIsIssued", RequestNamespace:="http://tempuri.org/Wic.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Wic.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetObligationValueForOutstandingFIsIssued(ByVal invokedFrom As InvokedFromTypeEnum, ByVal fiscalYear As String, ByVal reportType As StateOfficeReportEnum, ByVal AgencyId As String, ByVal ClinicId As String, ByVal reportHeading As String) As <System.Xml.Serialization.XmlElementAttribute("GetObligationValueForOutstandingFIsIssuedResult")> String
            ' Same argument shape as GetFoodObligationExpenditureReportData, except that
            ' fiscalYear takes the second position instead of selectedYearMonth. Both are strings,
            ' so calling the wrong one of the two operations would not be caught at compile time.
            Dim results() As Object = Me.Invoke("GetObligationValueForOutstandingFIsIssued", New Object() {invokedFrom, fiscalYear, reportType, AgencyId, ClinicId, reportHeading})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetObligationValueForOutstandingFIsIssued(ByVal invokedFrom As InvokedFromTypeEnum, ByVal fiscalYear As String, ByVal reportType As StateOfficeReportEnum, ByVal AgencyId As String, ByVal ClinicId As String, ByVal reportHeading As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin form shares the attributes of GetObligationValueForOutstandingFIsIssued
            ' through the operation name, so the same extension attribute applies.
            Return Me.BeginInvoke("GetObligationValueForOutstandingFIsIssued", New Object() {invokedFrom, fiscalYear, reportType, AgencyId, ClinicId, reportHeading}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetObligationValueForOutstandingFIsIssued(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Throws here for any fault raised during the asynchronous call; element 0 holds the
            ' returned string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetObligationValueForOutstandingFIsIssuedAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal fiscalYear As String, ByVal reportType As StateOfficeReportEnum, ByVal AgencyId As String, ByVal ClinicId As String, ByVal reportHeading As String)
            ' Convenience overload that forwards with a Nothing userState.
            Me.GetObligationValueForOutstandingFIsIssuedAsync(invokedFrom, fiscalYear, reportType, AgencyId, ClinicId, reportHeading, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetObligationValueForOutstandingFIsIssuedAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal fiscalYear As String, ByVal reportType As StateOfficeReportEnum, ByVal AgencyId As String, ByVal ClinicId As String, ByVal reportHeading As String, ByVal userState As Object)
            If (Me.GetObligationValueForOutstandingFIsIssuedOperationCompleted Is Nothing) Then
                Me.GetObligationValueForOutstandingFIsIssuedOperationCompleted = AddressOf Me.OnGetObligationValueForOutstandingFIsIssuedOperationCompleted
            End If
            ' The operation name is long and must match the method name exactly; a mismatch is
            ' found only when the call runs, not when the code compiles.
            Me.InvokeAsync("GetObligationValueForOutstandingFIsIssued", New Object() {invokedFrom, fiscalYear, reportType, AgencyId, ClinicId, reportHeading}, Me.GetObligationValueForOutstandingFIsIssuedOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetObligationValueForOutstandingFIsIssuedOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetObligationValueForOutstandingFIsIssuedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event args wrap the same four values that every other completion in this
                ' class forwards.
                RaiseEvent GetObligationValueForOutstandingFIsIssuedCompleted(Me, New GetObligationValueForOutstandingFIsIssuedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FinancialServices/IsProductInUse", RequestNamespace:="http://tempuri.org/Wic.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Wic.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IsProductInUse(ByVal productId As Integer) As <System.Xml.Serialization.XmlElementAttribute("IsProductInUseResult")> Boolean
            ' CType turns a Nothing element into False, so a response with no value reads as "not
            ' in use" instead of raising an error.
            Dim results() As Object = Me.Invoke("IsProductInUse", New Object() {productId})
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Function BeginIsProductInUse(ByVal productId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' productId is boxed into the array when this method is called; the callback must call
            ' EndIsProductInUse to get the Boolean.
            Return Me.BeginInvoke("IsProductInUse", New Object() {productId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndIsProductInUse(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same Boolean conversion as IsProductInUse, so a response with no value also yields
            ' False here.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub IsProductInUseAsync(ByVal productId As Integer)
            ' Without a userState, several product checks running at once cannot be matched to
            ' their productIds in the Completed events.
            Me.IsProductInUseAsync(productId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub IsProductInUseAsync(ByVal productId As Integer, ByVal userState As Object)
            If (Me.IsProductInUseOperationCompleted Is Nothing) Then
                Me.IsProductInUseOperationCompleted = AddressOf Me.OnIsProductInUseOperationCompleted
            End If
            ' To check several products at once, give each call its own userState object, for
            ' example the productId boxed in its own Object; reusing one object for overlapping
            ' calls is rejected.
            Me.InvokeAsync("IsProductInUse", New Object() {productId}, Me.IsProductInUseOperationCompleted, userState)
        End Sub
        
        Private Sub OnIsProductInUseOperationCompleted(ByVal arg As Object)
            If (Not (Me.IsProductInUseCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Boolean is not extracted here; it travels inside Results for the event-args
                ' type to expose.
                RaiseEvent IsProductInUseCompleted(Me, New IsProductInUseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FinancialServices/IsSupplierInUse", RequestNamespace:="http://tempuri.org/Wic.Services/FinancialServices", ResponseNamespace:="http://tempuri.org/Wic.Services/FinancialServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function IsSupplierInUse(ByVal supplierId As Integer) As <System.Xml.Serialization.XmlElementAttribute("IsSupplierInUseResult")> Boolean
            ' Same shape as IsProductInUse, keyed by supplierId. A response with no value converts
            ' to False in the same way.
            Dim results() As Object = Me.Invoke("IsSupplierInUse", New Object() {supplierId})
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Function BeginIsSupplierInUse(ByVal supplierId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form of IsSupplierInUse. It reads the same attributes by operation name, so
            ' SOAP and extension settings match the blocking call.
            Return Me.BeginInvoke("IsSupplierInUse", New Object() {supplierId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndIsSupplierInUse(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Rethrows any fault from the supplier check and converts element 0 to Boolean.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub IsSupplierInUseAsync(ByVal supplierId As Integer)
            ' Forwards with a Nothing userState; the Completed event then carries no indication of
            ' which supplier was checked.
            Me.IsSupplierInUseAsync(supplierId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub IsSupplierInUseAsync(ByVal supplierId As Integer, ByVal userState As Object)
            If (Me.IsSupplierInUseOperationCompleted Is Nothing) Then
                Me.IsSupplierInUseOperationCompleted = AddressOf Me.OnIsSupplierInUseOperationCompleted
            End If
            ' The single-element array holds supplierId as its only parameter, in the position
            ' expected by IsSupplierInUse.
            Me.InvokeAsync("IsSupplierInUse", New Object() {supplierId}, Me.IsSupplierInUseOperationCompleted, userState)
        End Sub
        
        Private Sub OnIsSupplierInUseOperationCompleted(ByVal arg As Object)
            If (Not (Me.IsSupplierInUseCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers see Error set, rather than an exception thrown, when the supplier check
                ' fails.
                RaiseEvent IsSupplierInUseCompleted(Me, New IsSupplierInUseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
