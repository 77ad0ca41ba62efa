' Client-side proxy calls to report operations on a SOAP web service. Each call takes a
' caller-origin enum plus either a month and year pair or a start and end date string, and gets
' back one string. Each operation comes in up to three styles built on the base protocol: a
' blocking method over Invoke, a Begin/End pair over BeginInvoke and EndInvoke, and an event-based
' Async method over InvokeAsync. The event style keeps one completion delegate per operation on
' the client instance. When the response arrives, the protocol calls that delegate, and its
' handler raises the matching Completed event only if someone has subscribed. The operation-name
' strings passed to the base methods are how the protocol finds the attributed method that holds
' the SOAP action, namespaces and parameter layout, so they must match that method's name exactly.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Runtime.InteropServices
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace VendorServices
    
    Partial Public Class VendorServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Function BeginGetFIRedeemed5DollarMaxReportData(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the request and returns at once without waiting for the reply. The returned
            ' IAsyncResult must later be passed to EndGetFIRedeemed5DollarMaxReportData to get the
            ' string, and callback, when not Nothing, runs once the call finishes. The arguments
            ' are serialized by position, so the array order must follow the service method's
            ' parameter order.
            Return Me.BeginInvoke("GetFIRedeemed5DollarMaxReportData", New Object() {invokedFrom, selectedMonth, selectedYear}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetFIRedeemed5DollarMaxReportData(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke blocks until the request has finished if it has not yet done so. Any SOAP
            ' fault or transport failure from the call is thrown here, not from BeginInvoke.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' A wrapped literal response carries a single return value, so it is at index 0. CType
            ' turns a Nothing result into Nothing instead of throwing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetFIRedeemed5DollarMaxReportDataAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer)
            ' Forwards with Nothing as the user state. Overlapping calls started through this
            ' overload cannot be told apart by UserState in their Completed events.
            Me.GetFIRedeemed5DollarMaxReportDataAsync(invokedFrom, selectedMonth, selectedYear, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetFIRedeemed5DollarMaxReportDataAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal userState As Object)
            ' The completion delegate is created the first time this operation is started in event
            ' style on this client instance, and every later call reuses it.
            If (Me.GetFIRedeemed5DollarMaxReportDataOperationCompleted Is Nothing) Then
                Me.GetFIRedeemed5DollarMaxReportDataOperationCompleted = AddressOf Me.OnGetFIRedeemed5DollarMaxReportDataOperationCompleted
            End If
            ' InvokeAsync returns at once. When the call ends in success, failure or cancellation,
            ' the protocol calls the cached delegate with an InvokeCompletedEventArgs. userState
            ' is also the value CancelAsync uses to pick which pending call to cancel.
            Me.InvokeAsync("GetFIRedeemed5DollarMaxReportData", New Object() {invokedFrom, selectedMonth, selectedYear}, Me.GetFIRedeemed5DollarMaxReportDataOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when an event-style call of this operation ends. Its only job is to turn the
        ''' protocol's completion argument into this operation's own Completed event.
        ''' </summary>
        Private Sub OnGetFIRedeemed5DollarMaxReportDataOperationCompleted(ByVal arg As Object)
            ' Visual Basic keeps an event's handler list in a hidden field named after the event
            ' with an Event suffix. When that field is Nothing, nobody has subscribed, so the
            ' result is dropped without building event args.
            If (Not (Me.GetFIRedeemed5DollarMaxReportDataCompletedEvent) Is Nothing) Then
                ' The protocol hands its completion callback an InvokeCompletedEventArgs, which is
                ' why this narrowing cast can be made without a type check.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed on unchanged. A failed call
                ' therefore reaches handlers as an exception in Error instead of being thrown, so
                ' handlers should check Error and Cancelled before reading the result.
                RaiseEvent GetFIRedeemed5DollarMaxReportDataCompleted(Me, New GetFIRedeemed5DollarMaxReportDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetFIRedeemed85PercentMaxRepo"& _ 
            "rtData", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function GetFIRedeemed85PercentMaxReportData(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer) As String
            ' Blocking call. Invoke serializes the three arguments into a SOAP request, waits for
            ' the reply and returns the deserialized values, and faults or network errors are
            ' thrown from here. The client does no range check, so selectedMonth 13 is sent as 13
            ' and any rejection comes from the service.
            Dim results() As Object = Me.Invoke("GetFIRedeemed85PercentMaxReportData", New Object() {invokedFrom, selectedMonth, selectedYear})
            ' The single wrapped return value sits at index 0 and is returned as the report text.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetFIRedeemed85PercentMaxReportData(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same request as GetFIRedeemed85PercentMaxReportData, but it does not block. The
            ' caller must keep the IAsyncResult and hand it to the matching End method.
            Return Me.BeginInvoke("GetFIRedeemed85PercentMaxReportData", New Object() {invokedFrom, selectedMonth, selectedYear}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetFIRedeemed85PercentMaxReportData(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks if the request is still running, and throws here any exception raised while
            ' the call was in flight.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Only the first element of the results holds the return value, because the operation
            ' has no out or ByRef parameters.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetFIRedeemed85PercentMaxReportDataAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer)
            ' Passes Nothing as userState, so this call cannot be singled out later by user state,
            ' either to cancel it or to tell its Completed event apart.
            Me.GetFIRedeemed85PercentMaxReportDataAsync(invokedFrom, selectedMonth, selectedYear, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetFIRedeemed85PercentMaxReportDataAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal userState As Object)
            ' The check keeps a single delegate for this operation. Without it, a new delegate
            ' would be allocated on every call, though completions would still be routed the same
            ' way.
            If (Me.GetFIRedeemed85PercentMaxReportDataOperationCompleted Is Nothing) Then
                Me.GetFIRedeemed85PercentMaxReportDataOperationCompleted = AddressOf Me.OnGetFIRedeemed85PercentMaxReportDataOperationCompleted
            End If
            ' The operation name string must equal the attributed method's name. If it did not,
            ' the protocol could not find the SOAP metadata and the call would fail before any
            ' request is sent.
            Me.InvokeAsync("GetFIRedeemed85PercentMaxReportData", New Object() {invokedFrom, selectedMonth, selectedYear}, Me.GetFIRedeemed85PercentMaxReportDataOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetFIRedeemed85PercentMaxReportDataOperationCompleted(ByVal arg As Object)
            ' Checking the hidden event field first means no event-args object is built when
            ' nothing is listening.
            If (Not (Me.GetFIRedeemed85PercentMaxReportDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' UserState is the same object the caller passed when starting the call, so a
                ' handler can match this completion to the call that started it.
                RaiseEvent GetFIRedeemed85PercentMaxReportDataCompleted(Me, New GetFIRedeemed85PercentMaxReportDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorAvgMorePeerGroupAvgR"& _ 
            "eportData", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function GetVendorAvgMorePeerGroupAvgReportData(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer) As String
            ' Sends invokedFrom, selectedMonth and selectedYear in that order and waits for the
            ' reply. With the wrapped literal style, the request element names come from the
            ' parameter names, so renaming a parameter changes what goes over the wire.
            Dim results() As Object = Me.Invoke("GetVendorAvgMorePeerGroupAvgReportData", New Object() {invokedFrom, selectedMonth, selectedYear})
            ' The reply's only value, the report string, is at index 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetVendorAvgMorePeerGroupAvgReportData(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking start of the same request. callback may be Nothing if the caller will
            ' poll or wait on the IAsyncResult instead.
            Return Me.BeginInvoke("GetVendorAvgMorePeerGroupAvgReportData", New Object() {invokedFrom, selectedMonth, selectedYear}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetVendorAvgMorePeerGroupAvgReportData(ByVal asyncResult As System.IAsyncResult) As String
            ' The IAsyncResult must come from BeginGetVendorAvgMorePeerGroupAvgReportData on this
            ' same client. EndInvoke blocks until that call completes.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetVendorAvgMorePeerGroupAvgReportDataAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer)
            ' Convenience overload that supplies Nothing as the user state for the four-argument
            ' overload.
            Me.GetVendorAvgMorePeerGroupAvgReportDataAsync(invokedFrom, selectedMonth, selectedYear, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetVendorAvgMorePeerGroupAvgReportDataAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal userState As Object)
            If (Me.GetVendorAvgMorePeerGroupAvgReportDataOperationCompleted Is Nothing) Then
                ' AddressOf binds the private completion handler to this instance, so the handler
                ' raises events on the client that started the call.
                Me.GetVendorAvgMorePeerGroupAvgReportDataOperationCompleted = AddressOf Me.OnGetVendorAvgMorePeerGroupAvgReportDataOperationCompleted
            End If
            ' Completion is reported later through the cached delegate rather than through a
            ' return value. Errors reach handlers in the event args instead of being thrown here.
            Me.InvokeAsync("GetVendorAvgMorePeerGroupAvgReportData", New Object() {invokedFrom, selectedMonth, selectedYear}, Me.GetVendorAvgMorePeerGroupAvgReportDataOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetVendorAvgMorePeerGroupAvgReportDataOperationCompleted(ByVal arg As Object)
            ' Skips the rest when no handler is attached to the Completed event.
            If (Not (Me.GetVendorAvgMorePeerGroupAvgReportDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds this operation's own event-args type from the protocol's generic
                ' completion data and raises the event with this client as sender.
                RaiseEvent GetVendorAvgMorePeerGroupAvgReportDataCompleted(Me, New GetVendorAvgMorePeerGroupAvgReportDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorActivitySummaryReport"& _ 
            "Data", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function GetVendorActivitySummaryReportData(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer) As String
            ' Blocking request for the activity summary. The month and year go into the SOAP body
            ' as integers exactly as passed, for example 7 and the chosen year, with no conversion
            ' on the client.
            Dim results() As Object = Me.Invoke("GetVendorActivitySummaryReportData", New Object() {invokedFrom, selectedMonth, selectedYear})
            ' The wrapped response's single value is at index 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetVendorActivitySummaryReportData(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the request and hands back the IAsyncResult, which the caller must pass to
            ' EndGetVendorActivitySummaryReportData to finish the call.
            Return Me.BeginInvoke("GetVendorActivitySummaryReportData", New Object() {invokedFrom, selectedMonth, selectedYear}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetVendorActivitySummaryReportData(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for completion if needed, and rethrows here any fault raised by the service.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetVendorActivitySummaryReportDataAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer)
            ' Forwards with Nothing as the user state.
            Me.GetVendorActivitySummaryReportDataAsync(invokedFrom, selectedMonth, selectedYear, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetVendorActivitySummaryReportDataAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal userState As Object)
            ' The delegate is cached after the first event-style call, so later calls reuse the
            ' same handler binding.
            If (Me.GetVendorActivitySummaryReportDataOperationCompleted Is Nothing) Then
                Me.GetVendorActivitySummaryReportDataOperationCompleted = AddressOf Me.OnGetVendorActivitySummaryReportDataOperationCompleted
            End If
            ' Argument order in the array must match the parameter order of
            ' GetVendorActivitySummaryReportData, because the protocol serializes by position.
            Me.InvokeAsync("GetVendorActivitySummaryReportData", New Object() {invokedFrom, selectedMonth, selectedYear}, Me.GetVendorActivitySummaryReportDataOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetVendorActivitySummaryReportDataOperationCompleted(ByVal arg As Object)
            ' No subscribers means the finished call's result is simply discarded.
            If (Not (Me.GetVendorActivitySummaryReportDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error, Cancelled and UserState are forwarded untouched alongside Results for the
                ' handler to inspect.
                RaiseEvent GetVendorActivitySummaryReportDataCompleted(Me, New GetVendorActivitySummaryReportDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetPercentageOfIncreaseInFIOver"& _ 
            "PrevMonthRedReportData", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function GetPercentageOfIncreaseInFIOverPrevMonthRedReportData(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer) As String
            ' Blocking call for the percentage-increase report. The client only forwards the
            ' selected month and year; any comparison with an earlier month is left to the
            ' service.
            Dim results() As Object = Me.Invoke("GetPercentageOfIncreaseInFIOverPrevMonthRedReportData", New Object() {invokedFrom, selectedMonth, selectedYear})
            ' The returned string is the first and only result element.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetPercentageOfIncreaseInFIOverPrevMonthRedReportData(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Asynchronous start. The operation name string must stay identical to the synchronous
            ' method's name so the protocol can find its SOAP action.
            Return Me.BeginInvoke("GetPercentageOfIncreaseInFIOverPrevMonthRedReportData", New Object() {invokedFrom, selectedMonth, selectedYear}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetPercentageOfIncreaseInFIOverPrevMonthRedReportData(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke finishes the call and throws any exception raised while it ran.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The report text is at index 0 of the results.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetPercentageOfIncreaseInFIOverPrevMonthRedReportDataAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer)
            ' Passes Nothing as the user state.
            Me.GetPercentageOfIncreaseInFIOverPrevMonthRedReportDataAsync(invokedFrom, selectedMonth, selectedYear, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetPercentageOfIncreaseInFIOverPrevMonthRedReportDataAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal userState As Object)
            If (Me.GetPercentageOfIncreaseInFIOverPrevMonthRedReportDataOperationCompleted Is Nothing) Then
                ' Binds the completion handler once per client, the first time this operation runs
                ' in event style.
                Me.GetPercentageOfIncreaseInFIOverPrevMonthRedReportDataOperationCompleted = AddressOf Me.OnGetPercentageOfIncreaseInFIOverPrevMonthRedReportDataOperationCompleted
            End If
            ' Returns immediately. The cached delegate later receives the completion argument on
            ' the protocol's completion path.
            Me.InvokeAsync("GetPercentageOfIncreaseInFIOverPrevMonthRedReportData", New Object() {invokedFrom, selectedMonth, selectedYear}, Me.GetPercentageOfIncreaseInFIOverPrevMonthRedReportDataOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetPercentageOfIncreaseInFIOverPrevMonthRedReportDataOperationCompleted(ByVal arg As Object)
            ' The handler checks for subscribers before doing any work.
            If (Not (Me.GetPercentageOfIncreaseInFIOverPrevMonthRedReportDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The operation-specific event args wrap the protocol's results so handlers can
                ' read them through a typed event.
                RaiseEvent GetPercentageOfIncreaseInFIOverPrevMonthRedReportDataCompleted(Me, New GetPercentageOfIncreaseInFIOverPrevMonthRedReportDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/RandomFITypeSampleReportData", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function RandomFITypeSampleReportData(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer) As String
            ' Blocking call for the random sample report. The client sends only the three
            ' arguments, so any selection of the sample happens in the service.
            Dim results() As Object = Me.Invoke("RandomFITypeSampleReportData", New Object() {invokedFrom, selectedMonth, selectedYear})
            ' The single wrapped return value is at index 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginRandomFITypeSampleReportData(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the request without blocking; callback and asyncState are handed through to
            ' BeginInvoke unchanged.
            Return Me.BeginInvoke("RandomFITypeSampleReportData", New Object() {invokedFrom, selectedMonth, selectedYear}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndRandomFITypeSampleReportData(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the request ends and throws any call failure.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub RandomFITypeSampleReportDataAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer)
            ' Supplies Nothing as the user state.
            Me.RandomFITypeSampleReportDataAsync(invokedFrom, selectedMonth, selectedYear, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub RandomFITypeSampleReportDataAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal userState As Object)
            ' Creates the delegate only when it is still Nothing, so it is built once per client.
            If (Me.RandomFITypeSampleReportDataOperationCompleted Is Nothing) Then
                Me.RandomFITypeSampleReportDataOperationCompleted = AddressOf Me.OnRandomFITypeSampleReportDataOperationCompleted
            End If
            ' The user state is kept with the pending call and returned in the Completed event,
            ' and CancelAsync can use it to cancel that call.
            Me.InvokeAsync("RandomFITypeSampleReportData", New Object() {invokedFrom, selectedMonth, selectedYear}, Me.RandomFITypeSampleReportDataOperationCompleted, userState)
        End Sub
        
        Private Sub OnRandomFITypeSampleReportDataOperationCompleted(ByVal arg As Object)
            ' Returns without raising anything when the event has no handlers.
            If (Not (Me.RandomFITypeSampleReportDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the typed Completed event from the protocol's completion data.
                RaiseEvent RandomFITypeSampleReportDataCompleted(Me, New RandomFITypeSampleReportDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetHighCostFoodInstrumentsRepo"& _ 
            "rtData", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function GetHighCostFoodInstrumentsReportData(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer) As String
            ' Blocking call for the high-cost instrument report. The attributes above it supply
            ' the SOAP action and namespaces that every call style of this operation uses through
            ' its name.
            Dim results() As Object = Me.Invoke("GetHighCostFoodInstrumentsReportData", New Object() {invokedFrom, selectedMonth, selectedYear})
            ' Returns the single result string from index 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetHighCostFoodInstrumentsReportData(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the request and returns right away. The IAsyncResult must be ended with
            ' EndGetHighCostFoodInstrumentsReportData to get the data or to see any error.
            Return Me.BeginInvoke("GetHighCostFoodInstrumentsReportData", New Object() {invokedFrom, selectedMonth, selectedYear}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetHighCostFoodInstrumentsReportData(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for the request started by the Begin method and throws any failure it met.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetHighCostFoodInstrumentsReportDataAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer)
            ' Forwards with Nothing as the user state.
            Me.GetHighCostFoodInstrumentsReportDataAsync(invokedFrom, selectedMonth, selectedYear, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetHighCostFoodInstrumentsReportDataAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal userState As Object)
            ' The first event-style call binds the handler, and later calls reuse the cached
            ' delegate.
            If (Me.GetHighCostFoodInstrumentsReportDataOperationCompleted Is Nothing) Then
                Me.GetHighCostFoodInstrumentsReportDataOperationCompleted = AddressOf Me.OnGetHighCostFoodInstrumentsReportDataOperationCompleted
            End If
            ' Completion, success or failure, is delivered through the cached delegate rather than
            ' by exception.
            Me.InvokeAsync("GetHighCostFoodInstrumentsReportData", New Object() {invokedFrom, selectedMonth, selectedYear}, Me.GetHighCostFoodInstrumentsReportDataOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetHighCostFoodInstrumentsReportDataOperationCompleted(ByVal arg As Object)
            ' Nothing is raised when the event has no handlers.
            If (Not (Me.GetHighCostFoodInstrumentsReportDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers receive the result and any error together and should check Error before
                ' using the result.
                RaiseEvent GetHighCostFoodInstrumentsReportDataCompleted(Me, New GetHighCostFoodInstrumentsReportDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetLargeNumberFIRedeemedOutside"& _ 
            "AreaReportData", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function GetLargeNumberFIRedeemedOutsideAreaReportData(ByVal invokedFrom As InvokedFromTypeEnum, ByVal startdate As String, ByVal endDate As String) As String
            ' Unlike the month and year operations, this one takes two date strings and sends them
            ' verbatim. There is no parsing or ordering check on the client, so an endDate earlier
            ' than startdate reaches the service unchanged. The lowercase startdate parameter name
            ' is also the element name in the wrapped request.
            Dim results() As Object = Me.Invoke("GetLargeNumberFIRedeemedOutsideAreaReportData", New Object() {invokedFrom, startdate, endDate})
            ' The report string is the single value at index 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetLargeNumberFIRedeemedOutsideAreaReportData(ByVal invokedFrom As InvokedFromTypeEnum, ByVal startdate As String, ByVal endDate As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Asynchronous start with the two date strings placed in the same order as the
            ' synchronous call.
            Return Me.BeginInvoke("GetLargeNumberFIRedeemedOutsideAreaReportData", New Object() {invokedFrom, startdate, endDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetLargeNumberFIRedeemedOutsideAreaReportData(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the request finishes and rethrows any service fault or network error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetLargeNumberFIRedeemedOutsideAreaReportDataAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal startdate As String, ByVal endDate As String)
            ' Supplies Nothing as the user state.
            Me.GetLargeNumberFIRedeemedOutsideAreaReportDataAsync(invokedFrom, startdate, endDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetLargeNumberFIRedeemedOutsideAreaReportDataAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal startdate As String, ByVal endDate As String, ByVal userState As Object)
            ' The handler is bound once per client for this operation.
            If (Me.GetLargeNumberFIRedeemedOutsideAreaReportDataOperationCompleted Is Nothing) Then
                Me.GetLargeNumberFIRedeemedOutsideAreaReportDataOperationCompleted = AddressOf Me.OnGetLargeNumberFIRedeemedOutsideAreaReportDataOperationCompleted
            End If
            ' The dates travel as text exactly as given, and the result arrives later in the
            ' Completed event.
            Me.InvokeAsync("GetLargeNumberFIRedeemedOutsideAreaReportData", New Object() {invokedFrom, startdate, endDate}, Me.GetLargeNumberFIRedeemedOutsideAreaReportDataOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetLargeNumberFIRedeemedOutsideAreaReportDataOperationCompleted(ByVal arg As Object)
            ' No subscribers means the completion is dropped without building event args.
            If (Not (Me.GetLargeNumberFIRedeemedOutsideAreaReportDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the protocol's completion data unchanged inside the typed event args.
                RaiseEvent GetLargeNumberFIRedeemedOutsideAreaReportDataCompleted(Me, New GetLargeNumberFIRedeemedOutsideAreaReportDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetRedeemptionChange", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function GetRedeemptionChange(ByVal invokedFrom As InvokedFromTypeEnum, ByVal startdate As String, ByVal endDate As String) As String
            ' Blocking call that, like the outside-area report, takes a start and end date string
            ' and forwards them as given. The service name in the string matches this method's
            ' spelling, which the protocol needs to find the SOAP metadata.
            Dim results() As Object = Me.Invoke("GetRedeemptionChange", New Object() {invokedFrom, startdate, endDate})
            ' The single wrapped return value is at index 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetRedeemptionChange(ByVal invokedFrom As InvokedFromTypeEnum, ByVal startdate As String, ByVal endDate As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the request without waiting. The result must be collected with
            ' EndGetRedeemptionChange.
            Return Me.BeginInvoke("GetRedeemptionChange", New Object() {invokedFrom, startdate, endDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetRedeemptionChange(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the request is done and throws any error from the call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the report string from index 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetRedeemptionChangeAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal startdate As String, ByVal endDate As String)
            ' Forwards to the four-argument overload with Nothing as the user state.
            Me.GetRedeemptionChangeAsync(invokedFrom, startdate, endDate, Nothing)
        End Sub
        
    End Class
    
End Namespace
