' Client-side SOAP calls to vendor report operations, each sending its arguments to the service
' and returning one String. Each operation comes in three forms, all routed through the
' SoapHttpClientProtocol base: a blocking call via Invoke, a Begin/End pair via BeginInvoke and
' EndInvoke, and an event-based Async call via InvokeAsync, whose completion handler raises that
' operation's Completed event. For each operation, the Async methods share a cached callback
' delegate field and the Completed event's handlers. End must get the IAsyncResult its Begin
' returned, and handlers must be attached before the Async call whose outcome they need.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace VendorServices
    
    Partial Public Class VendorServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' With Literal use and Wrapped style, each parameter is serialized as a child element
        ''' named after the parameter, inside a wrapper named after the operation. Renaming fromDate
        ''' or toDate changes the request the service receives. The SoapAction URI must likewise
        ''' match the operation the service exposes.
        ''' </summary>
        <CompressionSoapExtensionAttribute(), _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorViolationPointsListItems", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetVendorViolationPointsListItems(ByVal fromDate As Date, ByVal toDate As Date) As String
            ' Values are paired with parameters by position, so the array order must match the
            ' parameter order above. The first element of the returned array holds the return
            ' value.
            Dim results() As Object = Me.Invoke("GetVendorViolationPointsListItems", New Object() {fromDate, toDate})
            ' With Option Strict Off this cast is checked only at run time. A Nothing result comes
            ' back as Nothing without raising.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Pass the IAsyncResult returned here to EndGetVendorViolationPointsListItems to get the
        ''' result. An error from the call surfaces at the End call, not here.
        ''' </summary>
        Public Function BeginGetVendorViolationPointsListItems(ByVal fromDate As Date, ByVal toDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' BeginInvoke returns at once with an IAsyncResult, and the request runs in the
            ' background. When the response arrives, callback is invoked, and asyncState can be
            ' read back from the IAsyncResult's AsyncState. The argument array must list the two
            ' dates in the same order as the blocking call, or the two paths send different
            ' requests.
            Return Me.BeginInvoke("GetVendorViolationPointsListItems", New Object() {fromDate, toDate}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Call this only with the IAsyncResult from the matching Begin call. If the response has
        ''' not yet arrived, this blocks until it does.
        ''' </summary>
        Public Function EndGetVendorViolationPointsListItems(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke hands back the same kind of array that Invoke returns. This operation has
            ' no ByRef parameters, so the array holds only the return value at index 0.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The response string comes back unchanged. Any structure inside it is left to the
            ' caller to interpret.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' A Nothing userState leaves this call indistinguishable from others in the completion
        ''' event, and it cannot be singled out for cancellation.
        ''' </summary>
        Public Overloads Sub GetVendorViolationPointsListItemsAsync(ByVal fromDate As Date, ByVal toDate As Date)
            ' Passing Nothing forwards to the three-argument overload, so the dispatch logic lives
            ' in one place and this form inherits its limits.
            Me.GetVendorViolationPointsListItemsAsync(fromDate, toDate, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns as soon as the request is queued. The String result reaches the caller only
        ''' through the GetVendorViolationPointsListItemsCompleted event, never through a return
        ''' value.
        ''' </summary>
        Public Overloads Sub GetVendorViolationPointsListItemsAsync(ByVal fromDate As Date, ByVal toDate As Date, ByVal userState As Object)
            ' The callback delegate is built on first use and then reused for every later call of
            ' this operation.
            If (Me.GetVendorViolationPointsListItemsOperationCompleted Is Nothing) Then
                Me.GetVendorViolationPointsListItemsOperationCompleted = AddressOf Me.OnGetVendorViolationPointsListItemsOperationCompleted
            End If
            ' Completion follows the event-based async pattern, so handlers run on the
            ' synchronization context captured when this call starts, such as a UI thread.
            ' userState is the value CancelAsync takes to cancel this call, so give each
            ' outstanding call its own value.
            Me.InvokeAsync("GetVendorViolationPointsListItems", New Object() {fromDate, toDate}, Me.GetVendorViolationPointsListItemsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Its signature takes a single Object because the base class calls it through the
        ''' SendOrPostCallback delegate cached in the Async method, and that delegate type has one
        ''' Object parameter.
        ''' </summary>
        Private Sub OnGetVendorViolationPointsListItemsOperationCompleted(ByVal arg As Object)
            ' If no handler is attached to the completed event, the completion is dropped, along
            ' with any error the call raised. A caller using the Async methods must subscribe
            ' before calling, or it will never see either the result or the failure.
            If (Not (Me.GetVendorViolationPointsListItemsCompletedEvent) Is Nothing) Then
                ' InvokeAsync passes its callback an InvokeCompletedEventArgs, so this cast
                ' matches what the base class supplies. Anything else would fail here with an
                ' InvalidCastException.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied across together. On failure
                ' or cancellation, Error or Cancelled are set alongside Results, so a handler
                ' should check them before it relies on the result.
                RaiseEvent GetVendorViolationPointsListItemsCompleted(Me, New GetVendorViolationPointsListItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The two attributes are listed in the other order here, which has no effect. Attribute
        ''' order in a list carries no meaning.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetCorporateStores", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetCorporateStores(ByVal corporateParentId As String, ByVal vendorId As String) As String
            ' corporateParentId goes first and vendorId second. Both are String, so swapping them
            ' at a call site compiles without any warning and sends each value under the other's
            ' element name.
            Dim results() As Object = Me.Invoke("GetCorporateStores", New Object() {corporateParentId, vendorId})
            ' The cast from Object is checked only when it runs. The service's response must
            ' deserialize to String for it to succeed.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The argument order matches the blocking call. callback and asyncState go to BeginInvoke
        ''' unchanged, so the callback receives the same asyncState the caller supplied.
        ''' </summary>
        Public Function BeginGetCorporateStores(ByVal corporateParentId As String, ByVal vendorId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetCorporateStores", New Object() {corporateParentId, vendorId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Pair this only with a BeginGetCorporateStores result. The IAsyncResult from another
        ''' operation's Begin method would be read with the wrong response layout.
        ''' </summary>
        Public Function EndGetCorporateStores(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Index 0 is the only element, because GetCorporateStores declares no ByRef
            ' parameters.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing userState, which then identifies nothing in the Completed
        ''' event's UserState.
        ''' </summary>
        Public Overloads Sub GetCorporateStoresAsync(ByVal corporateParentId As String, ByVal vendorId As String)
            Me.GetCorporateStoresAsync(corporateParentId, vendorId, Nothing)
        End Sub
        
        ''' <summary>
        ''' The delegate cache and InvokeAsync call work the same way as for the violation points
        ''' operation. Only the names and the two String arguments differ.
        ''' </summary>
        Public Overloads Sub GetCorporateStoresAsync(ByVal corporateParentId As String, ByVal vendorId As String, ByVal userState As Object)
            If (Me.GetCorporateStoresOperationCompleted Is Nothing) Then
                Me.GetCorporateStoresOperationCompleted = AddressOf Me.OnGetCorporateStoresOperationCompleted
            End If
            ' The callback passed here is the cached OnGetCorporateStoresOperationCompleted
            ' delegate, so completion always goes through the handler below.
            Me.InvokeAsync("GetCorporateStores", New Object() {corporateParentId, vendorId}, Me.GetCorporateStoresOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The base class calls this when the request finishes, succeeded, failed or cancelled. It
        ''' turns the generic completion into the typed GetCorporateStoresCompleted event.
        ''' </summary>
        Private Sub OnGetCorporateStoresOperationCompleted(ByVal arg As Object)
            ' The event's backing field is Nothing when no handler is attached. In that case the
            ' completion, and any error it carries, goes unreported.
            If (Not (Me.GetCorporateStoresCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The sender is this proxy instance, so one handler can serve several proxies and
                ' tell them apart by sender.
                RaiseEvent GetCorporateStoresCompleted(Me, New GetCorporateStoresCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The wire names differ from this method's name. The request wrapper is RedemptionHistory
        ''' and the result element is RedemptionHistoryResult, set by RequestElementName,
        ''' ResponseElementName and the XmlElement attribute on the return type. Renaming the method
        ''' alone leaves the wire format unchanged. These names must stay in step with the service
        ''' contract.
        ''' </summary>
        <CompressionSoapExtensionAttribute(), _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/RedemptionHistory", RequestElementName:="RedemptionHistory", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseElementName:="RedemptionHistoryResponse", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetRedemptionHistory(ByVal corporateParent As String, ByVal fiscalYear As String) As <System.Xml.Serialization.XmlElementAttribute("RedemptionHistoryResult")> String
            ' Invoke looks up this proxy method by its own name. That is why the string is
            ' GetRedemptionHistory and not the RedemptionHistory element sent on the wire. If it
            ' does not match the method name exactly, the call fails before anything is sent.
            Dim results() As Object = Me.Invoke("GetRedemptionHistory", New Object() {corporateParent, fiscalYear})
            ' The value deserialized from the RedemptionHistoryResult element lands at index 0.
            ' That follows from the XmlElement attribute on the return type, not from the method
            ' name.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' BeginInvoke looks up the proxy method name too, so this string must stay
        ''' GetRedemptionHistory even though the wire element is RedemptionHistory.
        ''' </summary>
        Public Function BeginGetRedemptionHistory(ByVal corporateParent As String, ByVal fiscalYear As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetRedemptionHistory", New Object() {corporateParent, fiscalYear}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the string taken from the RedemptionHistoryResult element, read from index 0 of
        ''' what EndInvoke returns.
        ''' </summary>
        Public Function EndGetRedemptionHistory(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke also rethrows the failure of a call started by BeginGetRedemptionHistory,
            ' so wrap this line to handle such an error, not the Begin call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing userState to the overload that holds the dispatch logic.
        ''' </summary>
        Public Overloads Sub GetRedemptionHistoryAsync(ByVal corporateParent As String, ByVal fiscalYear As String)
            Me.GetRedemptionHistoryAsync(corporateParent, fiscalYear, Nothing)
        End Sub
        
        ''' <summary>
        ''' Both fiscalYear and corporateParent are String, so a fiscal year is sent as text exactly
        ''' as given, with no numeric check before it goes out.
        ''' </summary>
        Public Overloads Sub GetRedemptionHistoryAsync(ByVal corporateParent As String, ByVal fiscalYear As String, ByVal userState As Object)
            If (Me.GetRedemptionHistoryOperationCompleted Is Nothing) Then
                Me.GetRedemptionHistoryOperationCompleted = AddressOf Me.OnGetRedemptionHistoryOperationCompleted
            End If
            ' InvokeAsync resolves the operation by proxy method name as well, which is why the
            ' wire name RedemptionHistory does not appear here.
            Me.InvokeAsync("GetRedemptionHistory", New Object() {corporateParent, fiscalYear}, Me.GetRedemptionHistoryOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raised from the base class's completion callback. Event handlers see the typed
        ''' GetRedemptionHistoryCompletedEventArgs, not the InvokeCompletedEventArgs received here.
        ''' </summary>
        Private Sub OnGetRedemptionHistoryOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetRedemptionHistoryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The UserState passed through is the value given to GetRedemptionHistoryAsync,
                ' letting a handler match the completion to its request.
                RaiseEvent GetRedemptionHistoryCompleted(Me, New GetRedemptionHistoryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' vendorIds is sent as given, with no check here for Nothing or an empty array. The
        ''' parameter names become element names on the wire, as with the other operations.
        ''' </summary>
        <CompressionSoapExtensionAttribute(), _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetTrainingHistory", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTrainingHistory(ByVal vendorIds() As String, ByVal fromDate As Date, ByVal toDate As Date) As String
            ' Three values in parameter order: the array first, then the two dates.
            Dim results() As Object = Me.Invoke("GetTrainingHistory", New Object() {vendorIds, fromDate, toDate})
            ' The single String response comes back from index 0, the same as for the operations
            ' with scalar arguments.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Argument order matches the blocking GetTrainingHistory exactly: the array, then
        ''' fromDate, then toDate.
        ''' </summary>
        Public Function BeginGetTrainingHistory(ByVal vendorIds() As String, ByVal fromDate As Date, ByVal toDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetTrainingHistory", New Object() {vendorIds, fromDate, toDate}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks until the BeginGetTrainingHistory call completes, then returns its String result
        ''' or rethrows its error.
        ''' </summary>
        Public Function EndGetTrainingHistory(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing userState to the four-argument overload.
        ''' </summary>
        Public Overloads Sub GetTrainingHistoryAsync(ByVal vendorIds() As String, ByVal fromDate As Date, ByVal toDate As Date)
            Me.GetTrainingHistoryAsync(vendorIds, fromDate, toDate, Nothing)
        End Sub
        
        ''' <summary>
        ''' The array goes into the argument array as the first element. The two dates follow it, as
        ''' in the blocking call.
        ''' </summary>
        Public Overloads Sub GetTrainingHistoryAsync(ByVal vendorIds() As String, ByVal fromDate As Date, ByVal toDate As Date, ByVal userState As Object)
            If (Me.GetTrainingHistoryOperationCompleted Is Nothing) Then
                Me.GetTrainingHistoryOperationCompleted = AddressOf Me.OnGetTrainingHistoryOperationCompleted
            End If
            ' Uses the delegate cached just above, so every GetTrainingHistoryAsync call completes
            ' through OnGetTrainingHistoryOperationCompleted.
            Me.InvokeAsync("GetTrainingHistory", New Object() {vendorIds, fromDate, toDate}, Me.GetTrainingHistoryOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives InvokeCompletedEventArgs as Object and repackages it for the
        ''' GetTrainingHistoryCompleted event.
        ''' </summary>
        Private Sub OnGetTrainingHistoryOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetTrainingHistoryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised only when a handler exists. Otherwise the result and any error from this
                ' call are discarded.
                RaiseEvent GetTrainingHistoryCompleted(Me, New GetTrainingHistoryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' month and year reach the service unchecked, so a month of 0 or 13 is sent as is and left
        ''' for the server to handle.
        ''' </summary>
        <CompressionSoapExtensionAttribute(), _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetHighRiskReportListItems", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetHighRiskReportListItems(ByVal month As Integer, ByVal year As Integer) As String
            ' month comes before year in the array. Both are Integer, so a call that swaps them
            ' still compiles and asks the service for a different period.
            Dim results() As Object = Me.Invoke("GetHighRiskReportListItems", New Object() {month, year})
            ' Returns index 0 of the results. The cast succeeds only if the response deserialized
            ' to a String.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Same month and year order as the blocking call, with callback and asyncState passed
        ''' straight to BeginInvoke.
        ''' </summary>
        Public Function BeginGetHighRiskReportListItems(ByVal month As Integer, ByVal year As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetHighRiskReportListItems", New Object() {month, year}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Call with the IAsyncResult from BeginGetHighRiskReportListItems. This is also where
        ''' errors from that call are thrown.
        ''' </summary>
        Public Function EndGetHighRiskReportListItems(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing userState, so the completion cannot be matched to this call
        ''' through UserState.
        ''' </summary>
        Public Overloads Sub GetHighRiskReportListItemsAsync(ByVal month As Integer, ByVal year As Integer)
            Me.GetHighRiskReportListItemsAsync(month, year, Nothing)
        End Sub
        
        ''' <summary>
        ''' Follows the same lazy delegate caching as the other Async methods, so the handler below
        ''' is created once per proxy instance.
        ''' </summary>
        Public Overloads Sub GetHighRiskReportListItemsAsync(ByVal month As Integer, ByVal year As Integer, ByVal userState As Object)
            If (Me.GetHighRiskReportListItemsOperationCompleted Is Nothing) Then
                Me.GetHighRiskReportListItemsOperationCompleted = AddressOf Me.OnGetHighRiskReportListItemsOperationCompleted
            End If
            ' Queues the request and returns. The outcome arrives only through
            ' GetHighRiskReportListItemsCompleted.
            Me.InvokeAsync("GetHighRiskReportListItems", New Object() {month, year}, Me.GetHighRiskReportListItemsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Bridges the base class completion callback to the typed
        ''' GetHighRiskReportListItemsCompleted event.
        ''' </summary>
        Private Sub OnGetHighRiskReportListItemsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetHighRiskReportListItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are passed through with Results, so a handler can tell a
                ' failed or cancelled call from a successful one.
                RaiseEvent GetHighRiskReportListItemsCompleted(Me, New GetHighRiskReportListItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same month and year rule as the high-risk report: no range check on this side.
        ''' </summary>
        <CompressionSoapExtensionAttribute(), _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetStateRegistrationListItems", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetStateRegistrationListItems(ByVal month As Integer, ByVal year As Integer) As String
            ' month first, then year, matching the parameter order. The same swapped-argument risk
            ' applies as for the high-risk report.
            Dim results() As Object = Me.Invoke("GetStateRegistrationListItems", New Object() {month, year})
            ' Returns index 0, the only element, since no ByRef parameters are declared.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Same two Integer arguments in the same order as the blocking call.
        ''' </summary>
        Public Function BeginGetStateRegistrationListItems(ByVal month As Integer, ByVal year As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetStateRegistrationListItems", New Object() {month, year}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Pair this only with the IAsyncResult from BeginGetStateRegistrationListItems.
        ''' </summary>
        Public Function EndGetStateRegistrationListItems(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing userState to the three-argument overload.
        ''' </summary>
        Public Overloads Sub GetStateRegistrationListItemsAsync(ByVal month As Integer, ByVal year As Integer)
            Me.GetStateRegistrationListItemsAsync(month, year, Nothing)
        End Sub
        
        ''' <summary>
        ''' The delegate is cached on first use, then InvokeAsync queues the request with month and
        ''' year in parameter order.
        ''' </summary>
        Public Overloads Sub GetStateRegistrationListItemsAsync(ByVal month As Integer, ByVal year As Integer, ByVal userState As Object)
            If (Me.GetStateRegistrationListItemsOperationCompleted Is Nothing) Then
                Me.GetStateRegistrationListItemsOperationCompleted = AddressOf Me.OnGetStateRegistrationListItemsOperationCompleted
            End If
            Me.InvokeAsync("GetStateRegistrationListItems", New Object() {month, year}, Me.GetStateRegistrationListItemsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the generic completion into GetStateRegistrationListItemsCompleted, but only
        ''' when a handler is attached.
        ''' </summary>
        Private Sub OnGetStateRegistrationListItemsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetStateRegistrationListItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Carries Results, Error, Cancelled and UserState into the typed event args, in
                ' the same order as the other operations.
                RaiseEvent GetStateRegistrationListItemsCompleted(Me, New GetStateRegistrationListItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The attributes follow the same pattern as the other operations: Literal use, Wrapped
        ''' style, and a SoapAction ending in the operation name. With no parameters, the request
        ''' wrapper element is sent empty.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetAuthorizedVendors", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetAuthorizedVendors() As String
            ' New Object(-1) {} is an empty array with an upper bound of -1, matching an operation
            ' that takes no parameters.
            Dim results() As Object = Me.Invoke("GetAuthorizedVendors", New Object(-1) {})
            ' A parameterless operation still returns its value as the single element at index 0.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Only callback and asyncState remain, since the operation takes no arguments of its own.
        ''' </summary>
        Public Function BeginGetAuthorizedVendors(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAuthorizedVendors", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the String from the matching BeginGetAuthorizedVendors call, blocking if it is
        ''' still running.
        ''' </summary>
        Public Function EndGetAuthorizedVendors(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The parameterless overload forwards Nothing as userState, which leaves this call
        ''' anonymous in the Completed event.
        ''' </summary>
        Public Overloads Sub GetAuthorizedVendorsAsync()
            Me.GetAuthorizedVendorsAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' userState is the only argument, because the operation itself takes none.
        ''' </summary>
        Public Overloads Sub GetAuthorizedVendorsAsync(ByVal userState As Object)
            If (Me.GetAuthorizedVendorsOperationCompleted Is Nothing) Then
                Me.GetAuthorizedVendorsOperationCompleted = AddressOf Me.OnGetAuthorizedVendorsOperationCompleted
            End If
            ' Sends the same empty argument array as the blocking call and Begin form, so all
            ' three produce the same request.
            Me.InvokeAsync("GetAuthorizedVendors", New Object(-1) {}, Me.GetAuthorizedVendorsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Reached only through the delegate cached in GetAuthorizedVendorsAsync. It raises
        ''' GetAuthorizedVendorsCompleted when a handler is attached.
        ''' </summary>
        Private Sub OnGetAuthorizedVendorsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAuthorizedVendorsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event args receive the base Results array unchanged, so the String stays at
                ' index 0 of it.
                RaiseEvent GetAuthorizedVendorsCompleted(Me, New GetAuthorizedVendorsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <CompressionSoapExtensionAttribute(), _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetTerminatedVendors", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTerminatedVendors() As String
            ' Takes no parameters and passes an empty array, the same way as GetAuthorizedVendors.
            Dim results() As Object = Me.Invoke("GetTerminatedVendors", New Object(-1) {})
            ' The String result is read from index 0 and cast at run time.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Only the callback and state are passed through, along with the empty argument array.
        ''' </summary>
        Public Function BeginGetTerminatedVendors(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetTerminatedVendors", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Use only with the IAsyncResult that BeginGetTerminatedVendors returned.
        ''' </summary>
        Public Function EndGetTerminatedVendors(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards Nothing as userState to the one-argument overload.
        ''' </summary>
        Public Overloads Sub GetTerminatedVendorsAsync()
            Me.GetTerminatedVendorsAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Caches the completion delegate once, then queues the parameterless request.
        ''' </summary>
        Public Overloads Sub GetTerminatedVendorsAsync(ByVal userState As Object)
            If (Me.GetTerminatedVendorsOperationCompleted Is Nothing) Then
                Me.GetTerminatedVendorsOperationCompleted = AddressOf Me.OnGetTerminatedVendorsOperationCompleted
            End If
            ' The completion for this request is routed to
            ' OnGetTerminatedVendorsOperationCompleted through the cached delegate.
            Me.InvokeAsync("GetTerminatedVendors", New Object(-1) {}, Me.GetTerminatedVendorsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Repackages the completion for GetTerminatedVendorsCompleted, and does nothing if no
        ''' handler is attached.
        ''' </summary>
        Private Sub OnGetTerminatedVendorsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetTerminatedVendorsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' UserState carries whatever was passed to GetTerminatedVendorsAsync, or Nothing
                ' from the parameterless overload.
                RaiseEvent GetTerminatedVendorsCompleted(Me, New GetTerminatedVendorsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Date is a value type, so fromDate and toDate cannot be Nothing, and an unset Date sends
        ''' DateTime.MinValue. Nothing here checks that fromDate precedes toDate.
        ''' </summary>
        <CompressionSoapExtensionAttribute(), _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetViolationSummaryListItems", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetViolationSummaryListItems(ByVal fromDate As Date, ByVal toDate As Date) As String
            ' Both values are sent as dates with their time of day, so a caller wanting whole days
            ' must set the times itself before calling.
            Dim results() As Object = Me.Invoke("GetViolationSummaryListItems", New Object() {fromDate, toDate})
            ' Returns the String at index 0, with the cast checked at run time.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The dates are in the same order as the blocking call. The request starts in the
        ''' background.
        ''' </summary>
        Public Function BeginGetViolationSummaryListItems(ByVal fromDate As Date, ByVal toDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetViolationSummaryListItems", New Object() {fromDate, toDate}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks until the violation summary response arrives, then returns its String or throws
        ''' the call's error.
        ''' </summary>
        Public Function EndGetViolationSummaryListItems(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards Nothing as userState to the three-argument overload.
        ''' </summary>
        Public Overloads Sub GetViolationSummaryListItemsAsync(ByVal fromDate As Date, ByVal toDate As Date)
            Me.GetViolationSummaryListItemsAsync(fromDate, toDate, Nothing)
        End Sub
        
        ''' <summary>
        ''' Caches the completion delegate once per instance, then queues the request with fromDate
        ''' before toDate.
        ''' </summary>
        Public Overloads Sub GetViolationSummaryListItemsAsync(ByVal fromDate As Date, ByVal toDate As Date, ByVal userState As Object)
            If (Me.GetViolationSummaryListItemsOperationCompleted Is Nothing) Then
                Me.GetViolationSummaryListItemsOperationCompleted = AddressOf Me.OnGetViolationSummaryListItemsOperationCompleted
            End If
            ' Completion goes through OnGetViolationSummaryListItemsOperationCompleted, which
            ' raises the typed event.
            Me.InvokeAsync("GetViolationSummaryListItems", New Object() {fromDate, toDate}, Me.GetViolationSummaryListItemsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the base completion as Object and raises GetViolationSummaryListItemsCompleted
        ''' when a handler is attached.
        ''' </summary>
        Private Sub OnGetViolationSummaryListItemsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetViolationSummaryListItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The sender is this proxy, and the event args hold the base Results array with
                ' the String at index 0.
                RaiseEvent GetViolationSummaryListItemsCompleted(Me, New GetViolationSummaryListItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same Literal, Wrapped attribute setup as the other parameterless operations, so the
        ''' request wrapper element carries no children.
        ''' </summary>
        <CompressionSoapExtensionAttribute(), _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetAnnualTrainingRosterItems", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAnnualTrainingRosterItems() As String
            ' Same empty argument array as GetAuthorizedVendors, since this operation also takes
            ' no parameters.
            Dim results() As Object = Me.Invoke("GetAnnualTrainingRosterItems", New Object(-1) {})
            ' The roster comes back as a single String at index 0 of the results.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin form with no operation arguments, only callback and asyncState.
        ''' </summary>
        Public Function BeginGetAnnualTrainingRosterItems(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAnnualTrainingRosterItems", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the roster String from the matching BeginGetAnnualTrainingRosterItems call, or
        ''' throws its error.
        ''' </summary>
        Public Function EndGetAnnualTrainingRosterItems(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards Nothing as userState to the one-argument overload.
        ''' </summary>
        Public Overloads Sub GetAnnualTrainingRosterItemsAsync()
            Me.GetAnnualTrainingRosterItemsAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' userState is the only input. It serves to tell one roster request apart from another in
        ''' the Completed event.
        ''' </summary>
        Public Overloads Sub GetAnnualTrainingRosterItemsAsync(ByVal userState As Object)
            If (Me.GetAnnualTrainingRosterItemsOperationCompleted Is Nothing) Then
                Me.GetAnnualTrainingRosterItemsOperationCompleted = AddressOf Me.OnGetAnnualTrainingRosterItemsOperationCompleted
            End If
            ' Queues the parameterless request, and completion goes through the cached delegate to
            ' OnGetAnnualTrainingRosterItemsOperationCompleted.
            Me.InvokeAsync("GetAnnualTrainingRosterItems", New Object(-1) {}, Me.GetAnnualTrainingRosterItemsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the base completion into GetAnnualTrainingRosterItemsCompleted when a handler is
        ''' attached.
        ''' </summary>
        Private Sub OnGetAnnualTrainingRosterItemsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAnnualTrainingRosterItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState pass through unchanged, so handlers
                ' should check Error and Cancelled first.
                RaiseEvent GetAnnualTrainingRosterItemsCompleted(Me, New GetAnnualTrainingRosterItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' countyCd is sent unchanged. Nothing or an empty string is not rejected on this side.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorByCounty", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetVendorByCounty(ByVal countyCd As String) As String
            ' A one-element argument array, since countyCd is the only parameter.
            Dim results() As Object = Me.Invoke("GetVendorByCounty", New Object() {countyCd})
            ' Returns the vendor list String from index 0.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' countyCd is the single operation argument here, followed by the callback and asyncState.
        ''' </summary>
        Public Function BeginGetVendorByCounty(ByVal countyCd As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetVendorByCounty", New Object() {countyCd}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Pair this only with the IAsyncResult from BeginGetVendorByCounty.
        ''' </summary>
        Public Function EndGetVendorByCounty(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing userState to the two-argument overload.
        ''' </summary>
        Public Overloads Sub GetVendorByCountyAsync(ByVal countyCd As String)
            Me.GetVendorByCountyAsync(countyCd, Nothing)
        End Sub
        
        ''' <summary>
        ''' Caches the GetVendorByCountyOperationCompleted delegate on first use, the same way as
        ''' the other Async methods.
        ''' </summary>
        Public Overloads Sub GetVendorByCountyAsync(ByVal countyCd As String, ByVal userState As Object)
            If (Me.GetVendorByCountyOperationCompleted Is Nothing) Then
                Me.GetVendorByCountyOperationCompleted = AddressOf Me.OnGetVendorByCountyOperationCompleted
            End If
            ' Queues the request and returns. The String result arrives later through the cached
            ' completion delegate, not from this call.
            Me.InvokeAsync("GetVendorByCounty", New Object() {countyCd}, Me.GetVendorByCountyOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
