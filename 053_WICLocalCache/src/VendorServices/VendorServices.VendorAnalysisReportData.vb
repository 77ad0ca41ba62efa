' Calls report-data operations on a remote SOAP vendor service, and each operation returns its
' report as one string. Every operation can be reached three ways: a blocking call, a Begin/End
' pair, and an event-based Async overload pair with a private completion handler. All three pass
' the operation name as a string to the SoapHttpClientProtocol base, which uses the attributed
' synchronous method of that name for the SOAP action and parameter layout. The Async overloads
' cache a completion delegate in a per-operation field on first use. That delegate raises the
' matching Completed event only when a handler is attached, and End calls need the IAsyncResult
' their Begin returned.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace VendorServices
    
    Partial Public Class VendorServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Starts the food-distribution prices report without blocking. userState is handed back in
        ''' the Completed event args, so a caller running several calls at once can tell which one
        ''' finished.
        ''' </summary>
        Public Overloads Sub GetFoodDistributionItemsPricesReportDataAsync(ByVal userState As Object)
            ' The completion delegate is built only on the first async call and stored in the
            ' field. Every later call reuses the same instance instead of allocating a new one.
            If (Me.GetFoodDistributionItemsPricesReportDataOperationCompleted Is Nothing) Then
                Me.GetFoodDistributionItemsPricesReportDataOperationCompleted = AddressOf Me.OnGetFoodDistributionItemsPricesReportDataOperationCompleted
            End If
            ' New Object(-1) {} is an empty array, because this operation sends no parameters. The
            ' cached delegate is called when the reply arrives, through the synchronization
            ' context captured by InvokeAsync (for example the UI thread), and CancelAsync with
            ' the same userState marks the result as cancelled.
            Me.InvokeAsync("GetFoodDistributionItemsPricesReportData", New Object(-1) {}, Me.GetFoodDistributionItemsPricesReportDataOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the base class's completion data as a plain Object and turns it into the typed
        ''' Completed event for the food-distribution prices report.
        ''' </summary>
        Private Sub OnGetFoodDistributionItemsPricesReportDataOperationCompleted(ByVal arg As Object)
            ' In VB the hidden backing field of an event X is XEvent, so this checks whether any
            ' handler is subscribed. With no subscribers the reply is silently dropped.
            If (Not (Me.GetFoodDistributionItemsPricesReportDataCompletedEvent) Is Nothing) Then
                ' InvokeAsync always passes an InvokeCompletedEventArgs to its callback, so this
                ' cast matches what the base class supplies.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The raw Results array, any Error (a SOAP fault or transport exception), the
                ' Cancelled flag and the caller's userState are wrapped unchanged into the typed
                ' args. Handlers should check Error and Cancelled before reading the result.
                RaiseEvent GetFoodDistributionItemsPricesReportDataCompleted(Me, New GetFoodDistributionItemsPricesReportDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The first string is the SOAPAction header. With Literal use and Wrapped style, the
        ''' request body is one element named after the operation in RequestNamespace, holding one
        ''' child element per parameter, named exactly as the VB parameters are. Renaming a
        ''' parameter therefore changes the XML the server receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorErrorAnalysisReportData", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetVendorErrorAnalysisReportData(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer) As String
            ' Invoke blocks until the reply arrives, and it throws a SoapException if the server
            ' returns a fault. The array order must match this method's parameter order, because
            ' Invoke serializes the values by position against this signature. For example,
            ' selectedMonth = 3 goes out as the second child element.
            Dim results() As Object = Me.Invoke("GetVendorErrorAnalysisReportData", New Object() {invokedFrom, selectedMonth, selectedYear})
            ' Element 0 of the results holds the operation's return value. CType turns a null
            ' reply into Nothing rather than throwing, so callers must handle a Nothing report
            ' string.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begins the error-analysis call in the asynchronous-result style. The call has no SOAP
        ''' attribute of its own and relies on the synchronous method named in the string for its
        ''' wire format.
        ''' </summary>
        Public Function BeginGetVendorErrorAnalysisReportData(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetVendorErrorAnalysisReportData", New Object() {invokedFrom, selectedMonth, selectedYear}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks until the call started by the matching Begin finishes. It must receive that exact
        ''' IAsyncResult, and any fault from the call is thrown here rather than at Begin.
        ''' </summary>
        Public Function EndGetVendorErrorAnalysisReportData(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke returns the same results array shape as Invoke, with the report string at
            ' index 0.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes a userState of Nothing. This suits callers that never run more than one
        ''' error-analysis call at a time on this instance.
        ''' </summary>
        Public Overloads Sub GetVendorErrorAnalysisReportDataAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer)
            Me.GetVendorErrorAnalysisReportDataAsync(invokedFrom, selectedMonth, selectedYear, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based variant: the result arrives through the
        ''' GetVendorErrorAnalysisReportDataCompleted event instead of a return value.
        ''' </summary>
        Public Overloads Sub GetVendorErrorAnalysisReportDataAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal userState As Object)
            ' Same lazy, once-only delegate caching as the other async operations. Each operation
            ' keeps its own field, so completions are never routed to the wrong handler.
            If (Me.GetVendorErrorAnalysisReportDataOperationCompleted Is Nothing) Then
                Me.GetVendorErrorAnalysisReportDataOperationCompleted = AddressOf Me.OnGetVendorErrorAnalysisReportDataOperationCompleted
            End If
            ' The argument array must match the synchronous method's order and count (invokedFrom,
            ' month, year). A mismatch would serialize the values under the wrong element names.
            Me.InvokeAsync("GetVendorErrorAnalysisReportData", New Object() {invokedFrom, selectedMonth, selectedYear}, Me.GetVendorErrorAnalysisReportDataOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Bridges the untyped base-class callback to the typed error-analysis Completed event.
        ''' </summary>
        Private Sub OnGetVendorErrorAnalysisReportDataOperationCompleted(ByVal arg As Object)
            ' Only raises when at least one handler is attached to
            ' GetVendorErrorAnalysisReportDataCompleted. Otherwise the finished call's result and
            ' error are discarded.
            If (Not (Me.GetVendorErrorAnalysisReportDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetVendorErrorAnalysisReportDataCompleted(Me, New GetVendorErrorAnalysisReportDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same SOAP binding as the other operations: the action URI, wrapped literal body, and the
        ''' compression extension attribute on the synchronous method all apply to its Begin and
        ''' Async variants too.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetSmallVolumeVendorReportData", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetSmallVolumeVendorReportData(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer) As String
            ' Sends invokedFrom, selectedMonth and selectedYear in that order, blocks for the
            ' reply, and throws on a SOAP fault.
            Dim results() As Object = Me.Invoke("GetSmallVolumeVendorReportData", New Object() {invokedFrom, selectedMonth, selectedYear})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Returns at once with an IAsyncResult. The optional callback fires when the reply
        ''' arrives, and asyncState is exposed on the IAsyncResult.
        ''' </summary>
        Public Function BeginGetSmallVolumeVendorReportData(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetSmallVolumeVendorReportData", New Object() {invokedFrom, selectedMonth, selectedYear}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must be paired with the IAsyncResult from BeginGetSmallVolumeVendorReportData. Calling
        ''' it before completion blocks the calling thread.
        ''' </summary>
        Public Function EndGetSmallVolumeVendorReportData(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Convenience overload that forwards with a Nothing userState.
        ''' </summary>
        Public Overloads Sub GetSmallVolumeVendorReportDataAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer)
            Me.GetSmallVolumeVendorReportDataAsync(invokedFrom, selectedMonth, selectedYear, Nothing)
        End Sub
        
        ''' <summary>
        ''' The small-volume report's completion is reported through
        ''' GetSmallVolumeVendorReportDataCompleted, which passes along the userState given here.
        ''' </summary>
        Public Overloads Sub GetSmallVolumeVendorReportDataAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal userState As Object)
            If (Me.GetSmallVolumeVendorReportDataOperationCompleted Is Nothing) Then
                Me.GetSmallVolumeVendorReportDataOperationCompleted = AddressOf Me.OnGetSmallVolumeVendorReportDataOperationCompleted
            End If
            ' Runs through the shared InvokeAsync pipeline with this operation's cached delegate
            ' as the completion target.
            Me.InvokeAsync("GetSmallVolumeVendorReportData", New Object() {invokedFrom, selectedMonth, selectedYear}, Me.GetSmallVolumeVendorReportDataOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the base InvokeCompletedEventArgs into the typed args for the small-volume
        ''' report event.
        ''' </summary>
        Private Sub OnGetSmallVolumeVendorReportDataOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetSmallVolumeVendorReportDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetSmallVolumeVendorReportDataCompleted(Me, New GetSmallVolumeVendorReportDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This operation takes an extra FIType string between invokedFrom and the period. That
        ''' parameter is sent as an element literally named FIType, so its spelling is part of the
        ''' wire contract.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetEstablishVendorPeerGroupsReportData", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetEstablishVendorPeerGroupsReportData(ByVal invokedFrom As InvokedFromTypeEnum, ByVal FIType As String, ByVal selectedMonth As Integer, ByVal selectedYear As Integer) As String
            ' Four arguments, in signature order. A Nothing FIType is passed through to the
            ' serializer as is.
            Dim results() As Object = Me.Invoke("GetEstablishVendorPeerGroupsReportData", New Object() {invokedFrom, FIType, selectedMonth, selectedYear})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the peer-groups call asynchronously with the same four values as the synchronous
        ''' form, followed by the callback and state.
        ''' </summary>
        Public Function BeginGetEstablishVendorPeerGroupsReportData(ByVal invokedFrom As InvokedFromTypeEnum, ByVal FIType As String, ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetEstablishVendorPeerGroupsReportData", New Object() {invokedFrom, FIType, selectedMonth, selectedYear}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Finishes a call begun by BeginGetEstablishVendorPeerGroupsReportData and returns the
        ''' report string found at results index 0.
        ''' </summary>
        Public Function EndGetEstablishVendorPeerGroupsReportData(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards to the five-argument overload with no userState.
        ''' </summary>
        Public Overloads Sub GetEstablishVendorPeerGroupsReportDataAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal FIType As String, ByVal selectedMonth As Integer, ByVal selectedYear As Integer)
            Me.GetEstablishVendorPeerGroupsReportDataAsync(invokedFrom, FIType, selectedMonth, selectedYear, Nothing)
        End Sub
        
        ''' <summary>
        ''' Reports completion through GetEstablishVendorPeerGroupsReportDataCompleted, and the
        ''' result string is reached through the typed event args.
        ''' </summary>
        Public Overloads Sub GetEstablishVendorPeerGroupsReportDataAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal FIType As String, ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal userState As Object)
            If (Me.GetEstablishVendorPeerGroupsReportDataOperationCompleted Is Nothing) Then
                Me.GetEstablishVendorPeerGroupsReportDataOperationCompleted = AddressOf Me.OnGetEstablishVendorPeerGroupsReportDataOperationCompleted
            End If
            ' The argument array repeats the synchronous order: invokedFrom, FIType, month, year.
            Me.InvokeAsync("GetEstablishVendorPeerGroupsReportData", New Object() {invokedFrom, FIType, selectedMonth, selectedYear}, Me.GetEstablishVendorPeerGroupsReportDataOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises the peer-groups Completed event with the results, error, cancel flag and
        ''' userState taken from the base callback.
        ''' </summary>
        Private Sub OnGetEstablishVendorPeerGroupsReportDataOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetEstablishVendorPeerGroupsReportDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetEstablishVendorPeerGroupsReportDataCompleted(Me, New GetEstablishVendorPeerGroupsReportDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Here the vendorId string comes after the month and year, unlike FIType in the
        ''' peer-groups call. The order in each argument array must follow its own signature.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorSummaryByPeerReportData", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetVendorSummaryByPeerReportData(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal vendorId As String) As String
            ' Sends the four values positionally, so vendorId is serialized last, and blocks for
            ' the single string result.
            Dim results() As Object = Me.Invoke("GetVendorSummaryByPeerReportData", New Object() {invokedFrom, selectedMonth, selectedYear, vendorId})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the per-vendor summary call asynchronously. The call is not tied to the calling
        ''' thread, so the callback may run on a pool thread.
        ''' </summary>
        Public Function BeginGetVendorSummaryByPeerReportData(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal vendorId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetVendorSummaryByPeerReportData", New Object() {invokedFrom, selectedMonth, selectedYear, vendorId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes the per-vendor summary call. An error raised during the request surfaces as an
        ''' exception from this call.
        ''' </summary>
        Public Function EndGetVendorSummaryByPeerReportData(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with userState Nothing, relying on the same defaults as the other short
        ''' overloads.
        ''' </summary>
        Public Overloads Sub GetVendorSummaryByPeerReportDataAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal vendorId As String)
            Me.GetVendorSummaryByPeerReportDataAsync(invokedFrom, selectedMonth, selectedYear, vendorId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Delivers the per-vendor summary through GetVendorSummaryByPeerReportDataCompleted on the
        ''' captured context.
        ''' </summary>
        Public Overloads Sub GetVendorSummaryByPeerReportDataAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal vendorId As String, ByVal userState As Object)
            If (Me.GetVendorSummaryByPeerReportDataOperationCompleted Is Nothing) Then
                Me.GetVendorSummaryByPeerReportDataOperationCompleted = AddressOf Me.OnGetVendorSummaryByPeerReportDataOperationCompleted
            End If
            ' Order is invokedFrom, month, year, vendorId, the same as in the synchronous and
            ' Begin forms.
            Me.InvokeAsync("GetVendorSummaryByPeerReportData", New Object() {invokedFrom, selectedMonth, selectedYear, vendorId}, Me.GetVendorSummaryByPeerReportDataOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the untyped completion into the per-vendor summary event. Nothing is raised
        ''' without subscribers.
        ''' </summary>
        Private Sub OnGetVendorSummaryByPeerReportDataOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetVendorSummaryByPeerReportDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetVendorSummaryByPeerReportDataCompleted(Me, New GetVendorSummaryByPeerReportDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Overcharges report operation, with the standard three parameters and the same wrapped
        ''' literal binding in the service namespace.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetOverchargesReportData", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetOverchargesReportData(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer) As String
            ' Blocking request. The returned report is the first and only entry of the results
            ' array.
            Dim results() As Object = Me.Invoke("GetOverchargesReportData", New Object() {invokedFrom, selectedMonth, selectedYear})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Asynchronous-result start for the overcharges report. asyncState is returned unchanged
        ''' through IAsyncResult.AsyncState.
        ''' </summary>
        Public Function BeginGetOverchargesReportData(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetOverchargesReportData", New Object() {invokedFrom, selectedMonth, selectedYear}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Needs the IAsyncResult from BeginGetOverchargesReportData, and it rethrows any failure
        ''' from the call.
        ''' </summary>
        Public Function EndGetOverchargesReportData(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Short overload that supplies a Nothing userState.
        ''' </summary>
        Public Overloads Sub GetOverchargesReportDataAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer)
            Me.GetOverchargesReportDataAsync(invokedFrom, selectedMonth, selectedYear, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based overcharges call. Subscribe to GetOverchargesReportDataCompleted before
        ''' calling, or the result is lost.
        ''' </summary>
        Public Overloads Sub GetOverchargesReportDataAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal userState As Object)
            If (Me.GetOverchargesReportDataOperationCompleted Is Nothing) Then
                Me.GetOverchargesReportDataOperationCompleted = AddressOf Me.OnGetOverchargesReportDataOperationCompleted
            End If
            ' Uses the overcharges-specific cached delegate, so only this operation's handler
            ' receives the completion.
            Me.InvokeAsync("GetOverchargesReportData", New Object() {invokedFrom, selectedMonth, selectedYear}, Me.GetOverchargesReportDataOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Maps the base completion data onto GetOverchargesReportDataCompletedEventArgs.
        ''' </summary>
        Private Sub OnGetOverchargesReportDataOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetOverchargesReportDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetOverchargesReportDataCompleted(Me, New GetOverchargesReportDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike the month/year reports, this one takes a BeginDate/EndDate range and a userName.
        ''' The dates are serialized as dateTime elements named BeginDate and EndDate.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/VendorsWithNoActivityReportData", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function VendorsWithNoActivityReportData(ByVal invokedFrom As InvokedFromTypeEnum, ByVal BeginDate As Date, ByVal EndDate As Date, ByVal userName As String) As String
            ' Sends the range and userName as given; the order and any check that BeginDate
            ' precedes EndDate are left to the server.
            Dim results() As Object = Me.Invoke("VendorsWithNoActivityReportData", New Object() {invokedFrom, BeginDate, EndDate, userName})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Asynchronous-result start for the no-activity report, carrying the date range, userName,
        ''' callback and state.
        ''' </summary>
        Public Function BeginVendorsWithNoActivityReportData(ByVal invokedFrom As InvokedFromTypeEnum, ByVal BeginDate As Date, ByVal EndDate As Date, ByVal userName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("VendorsWithNoActivityReportData", New Object() {invokedFrom, BeginDate, EndDate, userName}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Ends the no-activity call and returns its report string, or throws the call's error.
        ''' </summary>
        Public Function EndVendorsWithNoActivityReportData(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards to the userState overload with Nothing.
        ''' </summary>
        Public Overloads Sub VendorsWithNoActivityReportDataAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal BeginDate As Date, ByVal EndDate As Date, ByVal userName As String)
            Me.VendorsWithNoActivityReportDataAsync(invokedFrom, BeginDate, EndDate, userName, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based form. The outcome arrives on VendorsWithNoActivityReportDataCompleted
        ''' together with the userState supplied here.
        ''' </summary>
        Public Overloads Sub VendorsWithNoActivityReportDataAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal BeginDate As Date, ByVal EndDate As Date, ByVal userName As String, ByVal userState As Object)
            If (Me.VendorsWithNoActivityReportDataOperationCompleted Is Nothing) Then
                Me.VendorsWithNoActivityReportDataOperationCompleted = AddressOf Me.OnVendorsWithNoActivityReportDataOperationCompleted
            End If
            ' Argument order is invokedFrom, BeginDate, EndDate, userName, matching the attributed
            ' synchronous method.
            Me.InvokeAsync("VendorsWithNoActivityReportData", New Object() {invokedFrom, BeginDate, EndDate, userName}, Me.VendorsWithNoActivityReportDataOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Wraps the base completion into VendorsWithNoActivityReportDataCompletedEventArgs and
        ''' raises it only to existing subscribers.
        ''' </summary>
        Private Sub OnVendorsWithNoActivityReportDataOperationCompleted(ByVal arg As Object)
            If (Not (Me.VendorsWithNoActivityReportDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent VendorsWithNoActivityReportDataCompleted(Me, New VendorsWithNoActivityReportDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Redeemed-items report with the standard invokedFrom, month and year parameters. The
        ''' dollar figure is part of the operation name and SOAP action and is never passed as a
        ''' value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetFIRedeemed5DollarMaxReportData", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetFIRedeemed5DollarMaxReportData(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer) As String
            ' Blocking call that throws on a fault and returns the string at results index 0.
            Dim results() As Object = Me.Invoke("GetFIRedeemed5DollarMaxReportData", New Object() {invokedFrom, selectedMonth, selectedYear})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the same request without blocking, returning an IAsyncResult that must later go
        ''' to the matching End method.
        ''' </summary>
        Public Function BeginGetFIRedeemed5DollarMaxReportData(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetFIRedeemed5DollarMaxReportData", New Object() {invokedFrom, selectedMonth, selectedYear}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Collects the result of BeginGetFIRedeemed5DollarMaxReportData, blocking if the reply has
        ''' not yet arrived.
        ''' </summary>
        Public Function EndGetFIRedeemed5DollarMaxReportData(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState to the full overload.
        ''' </summary>
        Public Overloads Sub GetFIRedeemed5DollarMaxReportDataAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer)
            Me.GetFIRedeemed5DollarMaxReportDataAsync(invokedFrom, selectedMonth, selectedYear, Nothing)
        End Sub
        
        ''' <summary>
        ''' Completion is signalled through GetFIRedeemed5DollarMaxReportDataCompleted with the
        ''' supplied userState.
        ''' </summary>
        Public Overloads Sub GetFIRedeemed5DollarMaxReportDataAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal userState As Object)
            If (Me.GetFIRedeemed5DollarMaxReportDataOperationCompleted Is Nothing) Then
                Me.GetFIRedeemed5DollarMaxReportDataOperationCompleted = AddressOf Me.OnGetFIRedeemed5DollarMaxReportDataOperationCompleted
            End If
            ' Standard three-value argument array and this operation's own cached completion
            ' delegate.
            Me.InvokeAsync("GetFIRedeemed5DollarMaxReportData", New Object() {invokedFrom, selectedMonth, selectedYear}, Me.GetFIRedeemed5DollarMaxReportDataOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises the typed Completed event for this report when a handler is attached.
        ''' </summary>
        Private Sub OnGetFIRedeemed5DollarMaxReportDataOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetFIRedeemed5DollarMaxReportDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetFIRedeemed5DollarMaxReportDataCompleted(Me, New GetFIRedeemed5DollarMaxReportDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sibling of the previous report: the same three parameters and binding, differing only in
        ''' the operation name and SOAP action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetFIRedeemed85PercentMaxReportData", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetFIRedeemed85PercentMaxReportData(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer) As String
            ' Blocks for the reply, and the first element of the results array is the report
            ' string.
            Dim results() As Object = Me.Invoke("GetFIRedeemed85PercentMaxReportData", New Object() {invokedFrom, selectedMonth, selectedYear})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Asynchronous-result start. The operation name string must stay identical to the
        ''' synchronous method's name for the lookup to succeed.
        ''' </summary>
        Public Function BeginGetFIRedeemed85PercentMaxReportData(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetFIRedeemed85PercentMaxReportData", New Object() {invokedFrom, selectedMonth, selectedYear}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes the call started by BeginGetFIRedeemed85PercentMaxReportData and rethrows any
        ''' error.
        ''' </summary>
        Public Function EndGetFIRedeemed85PercentMaxReportData(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with no userState.
        ''' </summary>
        Public Overloads Sub GetFIRedeemed85PercentMaxReportDataAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer)
            Me.GetFIRedeemed85PercentMaxReportDataAsync(invokedFrom, selectedMonth, selectedYear, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based form that reports through GetFIRedeemed85PercentMaxReportDataCompleted.
        ''' </summary>
        Public Overloads Sub GetFIRedeemed85PercentMaxReportDataAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal userState As Object)
            If (Me.GetFIRedeemed85PercentMaxReportDataOperationCompleted Is Nothing) Then
                Me.GetFIRedeemed85PercentMaxReportDataOperationCompleted = AddressOf Me.OnGetFIRedeemed85PercentMaxReportDataOperationCompleted
            End If
            ' Sends invokedFrom, month and year with the lazily cached delegate as the completion
            ' target.
            Me.InvokeAsync("GetFIRedeemed85PercentMaxReportData", New Object() {invokedFrom, selectedMonth, selectedYear}, Me.GetFIRedeemed85PercentMaxReportDataOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Final completion bridge: it casts the base args and raises the typed event, doing
        ''' nothing if no handler is subscribed.
        ''' </summary>
        Private Sub OnGetFIRedeemed85PercentMaxReportDataOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetFIRedeemed85PercentMaxReportDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetFIRedeemed85PercentMaxReportDataCompleted(Me, New GetFIRedeemed85PercentMaxReportDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
