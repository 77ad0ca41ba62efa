' Client proxy members that call report and save operations on a remote vendor SOAP web service
' and return each reply as a string. The class inherits SoapHttpClientProtocol, so the base
' Invoke, BeginInvoke/EndInvoke and InvokeAsync methods do the XML serialization and HTTP
' transport. The members here only pack arguments into an object array in declared order and
' unpack element zero of the result. Operations are offered three ways: a blocking call, a
' Begin/End pair for the IAsyncResult pattern, and an Async method whose completion raises a typed
' Completed event. The four-argument Async methods store their callback delegate in a per-instance
' field on first use, and the matching On...Completed handler converts the base event args into
' the operation's own args type.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace VendorServices

    Partial Public Class VendorServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' The SOAPAction URI and namespaces must match the service's contract. Literal use with
        ''' Wrapped style sends one element named after the operation, with a child element for each
        ''' parameter, named after that parameter. The Begin and Async variants carry no attributes
        ''' of their own. Because they pass the same operation name to the base class, they are
        ''' bound by the attributes declared on this method.
        ''' </summary>
        <CompressionSoapExtensionAttribute(), _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorAvgMorePeerGroupAvgReportData", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetVendorAvgMorePeerGroupAvgReportData(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer) As String
            ' The base Invoke finds this method's SOAP metadata by the string name, so renaming
            ' the method without changing the string breaks the call at run time. The array order
            ' must match the declared parameter order. The call blocks until the reply arrives,
            ' and a SOAP fault is raised as a SoapException.
            Dim results() As Object = Me.Invoke("GetVendorAvgMorePeerGroupAvgReportData", New Object() {invokedFrom, selectedMonth, selectedYear})
            ' Element zero of the result array is the operation's return value. If the reply
            ' carries no value, results(0) is Nothing, and CType passes Nothing through rather
            ' than throwing.
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Starts the same request and returns at once. asyncState comes back as the AsyncState of
        ''' the returned IAsyncResult. The callback runs when the reply arrives, usually on a
        ''' thread-pool thread, so UI work inside it needs marshalling.
        ''' </summary>
        Public Function BeginGetVendorAvgMorePeerGroupAvgReportData(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetVendorAvgMorePeerGroupAvgReportData", New Object() {invokedFrom, selectedMonth, selectedYear}, callback, asyncState)
        End Function

        Public Function EndGetVendorAvgMorePeerGroupAvgReportData(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits if the request is still running and rethrows any error raised during
            ' it, so faults surface here rather than in Begin. The IAsyncResult must be the one
            ' returned by the matching Begin call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        Public Overloads Sub GetVendorAvgMorePeerGroupAvgReportDataAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer)
            ' Forwards with Nothing as userState. This gives the call no key for CancelAsync and
            ' gives a Completed handler no way to tell concurrent calls apart.
            Me.GetVendorAvgMorePeerGroupAvgReportDataAsync(invokedFrom, selectedMonth, selectedYear, Nothing)
        End Sub

        ''' <summary>
        ''' A non-Nothing userState must differ from that of any call still pending on this
        ''' instance, of any operation. The base class keys pending calls by this value and throws
        ''' InvalidOperationException on a repeat. It is also the value CancelAsync takes to cancel
        ''' this call.
        ''' </summary>
        Public Overloads Sub GetVendorAvgMorePeerGroupAvgReportDataAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal userState As Object)
            ' The delegate is created on the first Async call and reused afterwards, so every
            ' later call on this instance routes to the same handler.
            If (Me.GetVendorAvgMorePeerGroupAvgReportDataOperationCompleted Is Nothing) Then
                Me.GetVendorAvgMorePeerGroupAvgReportDataOperationCompleted = AddressOf Me.OnGetVendorAvgMorePeerGroupAvgReportDataOperationCompleted
            End If
            ' InvokeAsync captures the caller's synchronization context. The handler, and with it
            ' the Completed event, then runs back on that context, for example a Windows Forms UI
            ' thread, rather than on a worker thread.
            Me.InvokeAsync("GetVendorAvgMorePeerGroupAvgReportData", New Object() {invokedFrom, selectedMonth, selectedYear}, Me.GetVendorAvgMorePeerGroupAvgReportDataOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Receives the base InvokeCompletedEventArgs typed as Object, because the callback
        ''' delegate's single parameter is Object.
        ''' </summary>
        Private Sub OnGetVendorAvgMorePeerGroupAvgReportDataOperationCompleted(ByVal arg As Object)
            ' GetVendorAvgMorePeerGroupAvgReportDataCompletedEvent is the hidden field Visual
            ' Basic generates behind the event. When it is Nothing, no handler is attached, so the
            ' result and any error are dropped without notice.
            If (Not (Me.GetVendorAvgMorePeerGroupAvgReportDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args receive the whole Results array together with the error, the
                ' cancellation flag and userState. A handler should check Error and Cancelled
                ' before using the result.
                RaiseEvent GetVendorAvgMorePeerGroupAvgReportDataCompleted(Me, New GetVendorAvgMorePeerGroupAvgReportDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Here the compression attribute follows the SOAP attribute, while the first method lists
        ''' it first. Order within an attribute list carries no meaning in the language, so both
        ''' forms bind the same way.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorActivitySummaryReportData", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function GetVendorActivitySummaryReportData(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer) As String
            ' selectedMonth and selectedYear are sent as plain integers with no range check on
            ' this side. A month of 0 or 13 reaches the server unchanged.
            Dim results() As Object = Me.Invoke("GetVendorActivitySummaryReportData", New Object() {invokedFrom, selectedMonth, selectedYear})
            ' The report arrives as a single string, so any structure inside it is for the caller
            ' to parse.
            Return CType(results(0), String)
        End Function

        Public Function BeginGetVendorActivitySummaryReportData(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' invokedFrom travels as an enum, which XmlSerializer writes as the member's name, so
            ' the server must recognise the same member names.
            Return Me.BeginInvoke("GetVendorActivitySummaryReportData", New Object() {invokedFrom, selectedMonth, selectedYear}, callback, asyncState)
        End Function

        Public Function EndGetVendorActivitySummaryReportData(ByVal asyncResult As System.IAsyncResult) As String
            ' End must be called once for each Begin; it is where the string result and any
            ' transport or fault exception are delivered.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        Public Overloads Sub GetVendorActivitySummaryReportDataAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer)
            Me.GetVendorActivitySummaryReportDataAsync(invokedFrom, selectedMonth, selectedYear, Nothing)
        End Sub

        Public Overloads Sub GetVendorActivitySummaryReportDataAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal userState As Object)
            ' Testing for Nothing before assigning keeps one delegate per instance instead of
            ' allocating a new one for each request.
            If (Me.GetVendorActivitySummaryReportDataOperationCompleted Is Nothing) Then
                Me.GetVendorActivitySummaryReportDataOperationCompleted = AddressOf Me.OnGetVendorActivitySummaryReportDataOperationCompleted
            End If
            ' InvokeAsync returns at once. Completion arrives later through
            ' OnGetVendorActivitySummaryReportDataOperationCompleted via the stored delegate.
            Me.InvokeAsync("GetVendorActivitySummaryReportData", New Object() {invokedFrom, selectedMonth, selectedYear}, Me.GetVendorActivitySummaryReportDataOperationCompleted, userState)
        End Sub

        Private Sub OnGetVendorActivitySummaryReportDataOperationCompleted(ByVal arg As Object)
            ' With no subscriber this handler does nothing, so attach
            ' GetVendorActivitySummaryReportDataCompleted before calling the Async method.
            If (Not (Me.GetVendorActivitySummaryReportDataCompletedEvent) Is Nothing) Then
                ' InvokeAsync hands its callback an InvokeCompletedEventArgs, so this cast holds
                ' as long as the delegate is used only with InvokeAsync.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetVendorActivitySummaryReportDataCompleted(Me, New GetVendorActivitySummaryReportDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <CompressionSoapExtensionAttribute(), _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetPercentageOfIncreaseInFIOverPrevMonthRedReportData", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetPercentageOfIncreaseInFIOverPrevMonthRedReportData(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer) As String
            ' Under Wrapped style the child element names come from the parameter names
            ' invokedFrom, selectedMonth and selectedYear, so renaming a parameter changes what
            ' the server receives.
            Dim results() As Object = Me.Invoke("GetPercentageOfIncreaseInFIOverPrevMonthRedReportData", New Object() {invokedFrom, selectedMonth, selectedYear})
            Return CType(results(0), String)
        End Function

        Public Function BeginGetPercentageOfIncreaseInFIOverPrevMonthRedReportData(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetPercentageOfIncreaseInFIOverPrevMonthRedReportData", New Object() {invokedFrom, selectedMonth, selectedYear}, callback, asyncState)
        End Function

        Public Function EndGetPercentageOfIncreaseInFIOverPrevMonthRedReportData(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        Public Overloads Sub GetPercentageOfIncreaseInFIOverPrevMonthRedReportDataAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer)
            ' A caller who needs to cancel this request or match it to its Completed event should
            ' use the four-parameter overload with its own userState.
            Me.GetPercentageOfIncreaseInFIOverPrevMonthRedReportDataAsync(invokedFrom, selectedMonth, selectedYear, Nothing)
        End Sub

        Public Overloads Sub GetPercentageOfIncreaseInFIOverPrevMonthRedReportDataAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal userState As Object)
            If (Me.GetPercentageOfIncreaseInFIOverPrevMonthRedReportDataOperationCompleted Is Nothing) Then
                Me.GetPercentageOfIncreaseInFIOverPrevMonthRedReportDataOperationCompleted = AddressOf Me.OnGetPercentageOfIncreaseInFIOverPrevMonthRedReportDataOperationCompleted
            End If
            Me.InvokeAsync("GetPercentageOfIncreaseInFIOverPrevMonthRedReportData", New Object() {invokedFrom, selectedMonth, selectedYear}, Me.GetPercentageOfIncreaseInFIOverPrevMonthRedReportDataOperationCompleted, userState)
        End Sub

        Private Sub OnGetPercentageOfIncreaseInFIOverPrevMonthRedReportDataOperationCompleted(ByVal arg As Object)
            ' Handlers run on the context captured when the Async call was made, not necessarily
            ' on the thread that attached them.
            If (Not (Me.GetPercentageOfIncreaseInFIOverPrevMonthRedReportDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetPercentageOfIncreaseInFIOverPrevMonthRedReportDataCompleted(Me, New GetPercentageOfIncreaseInFIOverPrevMonthRedReportDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <CompressionSoapExtensionAttribute(), _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/RandomFITypeSampleReportData", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function RandomFITypeSampleReportData(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer) As String
            ' Nothing on this path keeps the returned string, so each call goes over the network
            ' again.
            Dim results() As Object = Me.Invoke("RandomFITypeSampleReportData", New Object() {invokedFrom, selectedMonth, selectedYear})
            Return CType(results(0), String)
        End Function

        Public Function BeginRandomFITypeSampleReportData(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' callback may be Nothing when the caller prefers to wait on or poll the returned
            ' IAsyncResult before calling End.
            Return Me.BeginInvoke("RandomFITypeSampleReportData", New Object() {invokedFrom, selectedMonth, selectedYear}, callback, asyncState)
        End Function

        Public Function EndRandomFITypeSampleReportData(ByVal asyncResult As System.IAsyncResult) As String
            ' The result array belongs to whichever request the IAsyncResult came from, so it must
            ' come from BeginRandomFITypeSampleReportData.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        Public Overloads Sub RandomFITypeSampleReportDataAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer)
            Me.RandomFITypeSampleReportDataAsync(invokedFrom, selectedMonth, selectedYear, Nothing)
        End Sub

        Public Overloads Sub RandomFITypeSampleReportDataAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal userState As Object)
            If (Me.RandomFITypeSampleReportDataOperationCompleted Is Nothing) Then
                Me.RandomFITypeSampleReportDataOperationCompleted = AddressOf Me.OnRandomFITypeSampleReportDataOperationCompleted
            End If
            Me.InvokeAsync("RandomFITypeSampleReportData", New Object() {invokedFrom, selectedMonth, selectedYear}, Me.RandomFITypeSampleReportDataOperationCompleted, userState)
        End Sub

        Private Sub OnRandomFITypeSampleReportDataOperationCompleted(ByVal arg As Object)
            ' The event fires once for each completed InvokeAsync call, whether the request
            ' succeeded, failed or was cancelled, provided a handler is attached.
            If (Not (Me.RandomFITypeSampleReportDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RandomFITypeSampleReportDataCompleted(Me, New RandomFITypeSampleReportDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetHighCostFoodInstrumentsReportData", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function GetHighCostFoodInstrumentsReportData(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer) As String
            ' Transport errors, such as a refused connection or an expired Timeout (a property
            ' inherited from the base class), propagate out of this call as WebException.
            Dim results() As Object = Me.Invoke("GetHighCostFoodInstrumentsReportData", New Object() {invokedFrom, selectedMonth, selectedYear})
            Return CType(results(0), String)
        End Function

        Public Function BeginGetHighCostFoodInstrumentsReportData(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin returns before any network work finishes; network and fault errors surface
            ' when End is called.
            Return Me.BeginInvoke("GetHighCostFoodInstrumentsReportData", New Object() {invokedFrom, selectedMonth, selectedYear}, callback, asyncState)
        End Function

        Public Function EndGetHighCostFoodInstrumentsReportData(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        Public Overloads Sub GetHighCostFoodInstrumentsReportDataAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer)
            Me.GetHighCostFoodInstrumentsReportDataAsync(invokedFrom, selectedMonth, selectedYear, Nothing)
        End Sub

        Public Overloads Sub GetHighCostFoodInstrumentsReportDataAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal userState As Object)
            If (Me.GetHighCostFoodInstrumentsReportDataOperationCompleted Is Nothing) Then
                ' Once set, the field keeps pointing at
                ' OnGetHighCostFoodInstrumentsReportDataOperationCompleted for the life of the
                ' instance; nothing here clears it.
                Me.GetHighCostFoodInstrumentsReportDataOperationCompleted = AddressOf Me.OnGetHighCostFoodInstrumentsReportDataOperationCompleted
            End If
            Me.InvokeAsync("GetHighCostFoodInstrumentsReportData", New Object() {invokedFrom, selectedMonth, selectedYear}, Me.GetHighCostFoodInstrumentsReportDataOperationCompleted, userState)
        End Sub

        Private Sub OnGetHighCostFoodInstrumentsReportDataOperationCompleted(ByVal arg As Object)
            ' Testing the backing field first avoids building a typed args object when no one is
            ' listening.
            If (Not (Me.GetHighCostFoodInstrumentsReportDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetHighCostFoodInstrumentsReportDataCompleted(Me, New GetHighCostFoodInstrumentsReportDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <CompressionSoapExtensionAttribute(), _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetLargeNumberFIRedeemedOutsideAreaReportData", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetLargeNumberFIRedeemedOutsideAreaReportData(ByVal invokedFrom As InvokedFromTypeEnum, ByVal startdate As String, ByVal endDate As String) As String
            ' startdate and endDate go out as strings, untouched. This side neither parses nor
            ' orders them, so the date format, and a start later than the end, are left to the
            ' server. The lower-case d in startdate is the wire element name, so it must keep
            ' matching the service.
            Dim results() As Object = Me.Invoke("GetLargeNumberFIRedeemedOutsideAreaReportData", New Object() {invokedFrom, startdate, endDate})
            Return CType(results(0), String)
        End Function

        Public Function BeginGetLargeNumberFIRedeemedOutsideAreaReportData(ByVal invokedFrom As InvokedFromTypeEnum, ByVal startdate As String, ByVal endDate As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The array lists start before end. Swapping them would send each value under the
            ' other element's name.
            Return Me.BeginInvoke("GetLargeNumberFIRedeemedOutsideAreaReportData", New Object() {invokedFrom, startdate, endDate}, callback, asyncState)
        End Function

        Public Function EndGetLargeNumberFIRedeemedOutsideAreaReportData(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        Public Overloads Sub GetLargeNumberFIRedeemedOutsideAreaReportDataAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal startdate As String, ByVal endDate As String)
            Me.GetLargeNumberFIRedeemedOutsideAreaReportDataAsync(invokedFrom, startdate, endDate, Nothing)
        End Sub

        Public Overloads Sub GetLargeNumberFIRedeemedOutsideAreaReportDataAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal startdate As String, ByVal endDate As String, ByVal userState As Object)
            If (Me.GetLargeNumberFIRedeemedOutsideAreaReportDataOperationCompleted Is Nothing) Then
                ' Each operation has its own callback field, so completions of different
                ' operations never share a handler.
                Me.GetLargeNumberFIRedeemedOutsideAreaReportDataOperationCompleted = AddressOf Me.OnGetLargeNumberFIRedeemedOutsideAreaReportDataOperationCompleted
            End If
            Me.InvokeAsync("GetLargeNumberFIRedeemedOutsideAreaReportData", New Object() {invokedFrom, startdate, endDate}, Me.GetLargeNumberFIRedeemedOutsideAreaReportDataOperationCompleted, userState)
        End Sub

        Private Sub OnGetLargeNumberFIRedeemedOutsideAreaReportDataOperationCompleted(ByVal arg As Object)
            ' A handler attached after this runs will not see this reply; only subscribers present
            ' at the raise are called.
            If (Not (Me.GetLargeNumberFIRedeemedOutsideAreaReportDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetLargeNumberFIRedeemedOutsideAreaReportDataCompleted(Me, New GetLargeNumberFIRedeemedOutsideAreaReportDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' The name as it stands appears in the action URI, in the Invoke string and in the method
        ''' name, and all three must agree with the service.
        ''' </summary>
        <CompressionSoapExtensionAttribute(), _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetRedeemptionChange", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetRedeemptionChange(ByVal invokedFrom As InvokedFromTypeEnum, ByVal startdate As String, ByVal endDate As String) As String
            ' Takes the same date-range arguments as the previous operation, and they are likewise
            ' sent exactly as given.
            Dim results() As Object = Me.Invoke("GetRedeemptionChange", New Object() {invokedFrom, startdate, endDate})
            Return CType(results(0), String)
        End Function

        Public Function BeginGetRedeemptionChange(ByVal invokedFrom As InvokedFromTypeEnum, ByVal startdate As String, ByVal endDate As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetRedeemptionChange", New Object() {invokedFrom, startdate, endDate}, callback, asyncState)
        End Function

        Public Function EndGetRedeemptionChange(ByVal asyncResult As System.IAsyncResult) As String
            ' Any exception the request raised is rethrown here, so error handling belongs around
            ' End rather than Begin.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        Public Overloads Sub GetRedeemptionChangeAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal startdate As String, ByVal endDate As String)
            Me.GetRedeemptionChangeAsync(invokedFrom, startdate, endDate, Nothing)
        End Sub

        Public Overloads Sub GetRedeemptionChangeAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal startdate As String, ByVal endDate As String, ByVal userState As Object)
            If (Me.GetRedeemptionChangeOperationCompleted Is Nothing) Then
                Me.GetRedeemptionChangeOperationCompleted = AddressOf Me.OnGetRedeemptionChangeOperationCompleted
            End If
            ' If userState repeats that of any call still pending on this instance, InvokeAsync
            ' throws before anything is sent.
            Me.InvokeAsync("GetRedeemptionChange", New Object() {invokedFrom, startdate, endDate}, Me.GetRedeemptionChangeOperationCompleted, userState)
        End Sub

        Private Sub OnGetRedeemptionChangeOperationCompleted(ByVal arg As Object)
            ' Skipping the raise when no one has subscribed also means a failed request goes
            ' unreported on this path.
            If (Not (Me.GetRedeemptionChangeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetRedeemptionChangeCompleted(Me, New GetRedeemptionChangeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetLowVarianceVendorSummaryReportData", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function GetLowVarianceVendorSummaryReportData(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer) As String
            ' Whatever string the service returns, including Nothing, is handed straight back
            ' without checks.
            Dim results() As Object = Me.Invoke("GetLowVarianceVendorSummaryReportData", New Object() {invokedFrom, selectedMonth, selectedYear})
            Return CType(results(0), String)
        End Function

        Public Function BeginGetLowVarianceVendorSummaryReportData(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The array must list invokedFrom, selectedMonth and selectedYear in that order,
            ' matching the blocking method's parameters from which the binding was built.
            Return Me.BeginInvoke("GetLowVarianceVendorSummaryReportData", New Object() {invokedFrom, selectedMonth, selectedYear}, callback, asyncState)
        End Function

        Public Function EndGetLowVarianceVendorSummaryReportData(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        Public Overloads Sub GetLowVarianceVendorSummaryReportDataAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer)
            Me.GetLowVarianceVendorSummaryReportDataAsync(invokedFrom, selectedMonth, selectedYear, Nothing)
        End Sub

        Public Overloads Sub GetLowVarianceVendorSummaryReportDataAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal userState As Object)
            If (Me.GetLowVarianceVendorSummaryReportDataOperationCompleted Is Nothing) Then
                Me.GetLowVarianceVendorSummaryReportDataOperationCompleted = AddressOf Me.OnGetLowVarianceVendorSummaryReportDataOperationCompleted
            End If
            Me.InvokeAsync("GetLowVarianceVendorSummaryReportData", New Object() {invokedFrom, selectedMonth, selectedYear}, Me.GetLowVarianceVendorSummaryReportDataOperationCompleted, userState)
        End Sub

        Private Sub OnGetLowVarianceVendorSummaryReportDataOperationCompleted(ByVal arg As Object)
            ' Results goes in as the whole array, with the report string at element zero.
            If (Not (Me.GetLowVarianceVendorSummaryReportDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetLowVarianceVendorSummaryReportDataCompleted(Me, New GetLowVarianceVendorSummaryReportDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveVQSResponse", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function SaveVQSResponse(ByVal vqsResponse As String) As String
            ' Unlike the report calls, this sends a single string and no invokedFrom.
            ' XmlSerializer writes the string as element text, escaping any markup characters
            ' rather than embedding them as XML.
            Dim results() As Object = Me.Invoke("SaveVQSResponse", New Object() {vqsResponse})
            ' The reply is also a string that this side does not inspect, so any success or
            ' failure indication inside it is for the caller to read.
            Return CType(results(0), String)
        End Function

        Public Function BeginSaveVQSResponse(ByVal vqsResponse As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Only vqsResponse goes into the argument array, so its length is one.
            Return Me.BeginInvoke("SaveVQSResponse", New Object() {vqsResponse}, callback, asyncState)
        End Function

        Public Function EndSaveVQSResponse(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the save operation's reply string or rethrows the error the request raised.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        Public Overloads Sub SaveVQSResponseAsync(ByVal vqsResponse As String)
            ' Forwards with Nothing as userState, so this save cannot be singled out for
            ' CancelAsync or told apart from other pending saves in a handler.
            Me.SaveVQSResponseAsync(vqsResponse, Nothing)
        End Sub

    End Class

End Namespace
