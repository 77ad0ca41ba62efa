' Client-side SOAP proxy methods for a vendor reporting web service, built on the inherited
' SoapHttpClientProtocol plumbing, with each remote operation offered in three calling styles. The
' blocking method calls Invoke and unwraps the single string result. The Begin/End pair wraps
' BeginInvoke and EndInvoke for callers that use IAsyncResult. The ...Async overloads go through
' InvokeAsync with a per-operation completion delegate that is created lazily, kept in an instance
' field and reused by later calls; the handlers here turn the completion into a typed Completed
' event. Arguments are packed into an object array in the same order as the web method's
' parameters, and every operation returns a string.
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
        ''' Binds this method to the SOAPAction URI and namespaces shown, using document/literal
        ''' wrapped style: the request body is one element named after the operation, holding a
        ''' child element per parameter. The second attribute applies
        ''' CompressionSoapExtensionAttribute to this method's SOAP messages, so whatever processing
        ''' it registers runs on both request and response.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorViolationPointsListItems", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetVendorViolationPointsListItems(ByVal fromDate As Date, ByVal toDate As Date) As String
            ' Invoke finds the SOAP metadata by this .NET method name, so the string must match
            ' the method's own name exactly; renaming one without the other makes the call fail at
            ' run time. The call blocks until the response arrives, and a server fault surfaces as
            ' a SoapException.
            Dim results() As Object = Me.Invoke("GetVendorViolationPointsListItems", New Object() {fromDate, toDate})
            ' The wrapped response yields one value per out part; slot 0 is the return value. A
            ' nil or missing result element comes back as Nothing, not as an empty string.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the same request without blocking; the callback, if given, runs when the response
        ''' arrives, and the returned IAsyncResult must later be handed to
        ''' EndGetVendorViolationPointsListItems.
        ''' </summary>
        Public Function BeginGetVendorViolationPointsListItems(ByVal fromDate As Date, ByVal toDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetVendorViolationPointsListItems", New Object() {fromDate, toDate}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' EndInvoke waits if the call is still running and rethrows any transport or SOAP error,
        ''' so exceptions from the Begin call appear here rather than in the callback.
        ''' </summary>
        Public Function EndGetVendorViolationPointsListItems(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Convenience overload that passes Nothing as userState, so handlers cannot tell apart
        ''' several concurrent calls started this way.
        ''' </summary>
        Public Overloads Sub GetVendorViolationPointsListItemsAsync(ByVal fromDate As Date, ByVal toDate As Date)
            Me.GetVendorViolationPointsListItemsAsync(fromDate, toDate, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based variant; the completion delegate is created on first use and reused by every
        ''' later call on this instance.
        ''' </summary>
        Public Overloads Sub GetVendorViolationPointsListItemsAsync(ByVal fromDate As Date, ByVal toDate As Date, ByVal userState As Object)
            If (Me.GetVendorViolationPointsListItemsOperationCompleted Is Nothing) Then
                Me.GetVendorViolationPointsListItemsOperationCompleted = AddressOf Me.OnGetVendorViolationPointsListItemsOperationCompleted
            End If
            ' InvokeAsync captures the current synchronization context, so the completion callback
            ' is posted back to it (for example the UI thread) rather than run on a pool thread.
            Me.InvokeAsync("GetVendorViolationPointsListItems", New Object() {fromDate, toDate}, Me.GetVendorViolationPointsListItemsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for the event-based call; it does nothing when no handler is
        ''' attached to GetVendorViolationPointsListItemsCompleted.
        ''' </summary>
        Private Sub OnGetVendorViolationPointsListItemsOperationCompleted(ByVal arg As Object)
            ' GetVendorViolationPointsListItemsCompletedEvent is the backing delegate Visual Basic
            ' generates for the event; checking it avoids building event arguments nobody will
            ' read.
            If (Not (Me.GetVendorViolationPointsListItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error, Cancelled and UserState are forwarded unchanged, so a failed call still
                ' raises the event and handlers must check Error before using the result.
                RaiseEvent GetVendorViolationPointsListItemsCompleted(Me, New GetVendorViolationPointsListItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same wrapped-literal binding for the corporate-stores operation, with the request
        ''' carrying corporateParentId and vendorId as child elements in that order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetCorporateStores", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetCorporateStores(ByVal corporateParentId As String, ByVal vendorId As String) As String
            ' Both arguments are strings, so swapping corporateParentId and vendorId compiles and
            ' sends without complaint; the array order alone decides which element each value goes
            ' into.
            Dim results() As Object = Me.Invoke("GetCorporateStores", New Object() {corporateParentId, vendorId})
            ' Returns the string from slot 0 of the unwrapped response.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Non-blocking start of the corporate-stores call; the IAsyncResult it returns is the only
        ''' handle EndGetCorporateStores accepts.
        ''' </summary>
        Public Function BeginGetCorporateStores(ByVal corporateParentId As String, ByVal vendorId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetCorporateStores", New Object() {corporateParentId, vendorId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks until the corporate-stores response is in and rethrows any failure from the
        ''' request.
        ''' </summary>
        Public Function EndGetCorporateStores(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Defaults userState to Nothing for callers that start only one corporate-stores call at a
        ''' time.
        ''' </summary>
        Public Overloads Sub GetCorporateStoresAsync(ByVal corporateParentId As String, ByVal vendorId As String)
            Me.GetCorporateStoresAsync(corporateParentId, vendorId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily creates the shared completion delegate, then queues the request; the method
        ''' returns before any network work finishes.
        ''' </summary>
        Public Overloads Sub GetCorporateStoresAsync(ByVal corporateParentId As String, ByVal vendorId As String, ByVal userState As Object)
            If (Me.GetCorporateStoresOperationCompleted Is Nothing) Then
                Me.GetCorporateStoresOperationCompleted = AddressOf Me.OnGetCorporateStoresOperationCompleted
            End If
            ' Pass a distinct userState for overlapping calls so each Completed handler can match
            ' its response to the request.
            Me.InvokeAsync("GetCorporateStores", New Object() {corporateParentId, vendorId}, Me.GetCorporateStoresOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Callback run when the asynchronous corporate-stores call ends, whether it succeeded,
        ''' failed or was cancelled.
        ''' </summary>
        Private Sub OnGetCorporateStoresOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCorporateStoresCompletedEvent) Is Nothing) Then
                ' The protocol always hands an InvokeCompletedEventArgs here, so the cast turns
                ' the untyped argument back into its results, error and state.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCorporateStoresCompleted(Me, New GetCorporateStoresCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The wire names differ from the .NET name: the request element is RedemptionHistory, the
        ''' response element RedemptionHistoryResponse, and the SOAPAction ends in
        ''' RedemptionHistory.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/RedemptionHistory", RequestElementName:="RedemptionHistory", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseElementName:="RedemptionHistoryResponse", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetRedemptionHistory(ByVal corporateParent As String, ByVal fiscalYear As String) As <System.Xml.Serialization.XmlElementAttribute("RedemptionHistoryResult")> String
            ' Invoke is given the .NET method name GetRedemptionHistory, not the wire name
            ' RedemptionHistory, because the lookup goes by the method that carries the
            ' attributes.
            Dim results() As Object = Me.Invoke("GetRedemptionHistory", New Object() {corporateParent, fiscalYear})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' BeginInvoke also takes the .NET method name; the element-name overrides on
        ''' GetRedemptionHistory still decide what goes on the wire.
        ''' </summary>
        Public Function BeginGetRedemptionHistory(ByVal corporateParent As String, ByVal fiscalYear As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetRedemptionHistory", New Object() {corporateParent, fiscalYear}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Finishes a call started by BeginGetRedemptionHistory; the value comes from the
        ''' RedemptionHistoryResult element, via slot 0.
        ''' </summary>
        Public Function EndGetRedemptionHistory(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Shortcut that leaves userState as Nothing.
        ''' </summary>
        Public Overloads Sub GetRedemptionHistoryAsync(ByVal corporateParent As String, ByVal fiscalYear As String)
            Me.GetRedemptionHistoryAsync(corporateParent, fiscalYear, Nothing)
        End Sub
        
        ''' <summary>
        ''' fiscalYear is sent as a string, so the client applies no format or range check; the
        ''' server alone decides whether a value is acceptable.
        ''' </summary>
        Public Overloads Sub GetRedemptionHistoryAsync(ByVal corporateParent As String, ByVal fiscalYear As String, ByVal userState As Object)
            If (Me.GetRedemptionHistoryOperationCompleted Is Nothing) Then
                Me.GetRedemptionHistoryOperationCompleted = AddressOf Me.OnGetRedemptionHistoryOperationCompleted
            End If
            ' The same .NET-name rule applies to InvokeAsync, so the string here must stay
            ' GetRedemptionHistory.
            Me.InvokeAsync("GetRedemptionHistory", New Object() {corporateParent, fiscalYear}, Me.GetRedemptionHistoryOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the raw completion into the typed GetRedemptionHistoryCompleted event when a
        ''' handler is attached.
        ''' </summary>
        Private Sub OnGetRedemptionHistoryOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetRedemptionHistoryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetRedemptionHistoryCompleted(Me, New GetRedemptionHistoryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' vendorIds is an array parameter: XML serialization writes it as one vendorIds element
        ''' with one child entry per id, followed by the two dates.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetTrainingHistory", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetTrainingHistory(ByVal vendorIds() As String, ByVal fromDate As Date, ByVal toDate As Date) As String
            ' The array goes in as a single element of the argument list, so the list has exactly
            ' three entries and the ids are not spread into separate arguments.
            Dim results() As Object = Me.Invoke("GetTrainingHistory", New Object() {vendorIds, fromDate, toDate})
            ' Slot 0 holds the training-history result string.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Queues the training-history request; the caller keeps vendorIds unchanged until the call
        ''' completes, since the array is only read when the message is written.
        ''' </summary>
        Public Function BeginGetTrainingHistory(ByVal vendorIds() As String, ByVal fromDate As Date, ByVal toDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetTrainingHistory", New Object() {vendorIds, fromDate, toDate}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the training-history result or rethrows the error captured while the call ran.
        ''' </summary>
        Public Function EndGetTrainingHistory(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Overload with userState Nothing, forwarding the ids and both dates in the same order.
        ''' </summary>
        Public Overloads Sub GetTrainingHistoryAsync(ByVal vendorIds() As String, ByVal fromDate As Date, ByVal toDate As Date)
            Me.GetTrainingHistoryAsync(vendorIds, fromDate, toDate, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily wires OnGetTrainingHistoryOperationCompleted into the reused completion delegate
        ''' before the first event-based call.
        ''' </summary>
        Public Overloads Sub GetTrainingHistoryAsync(ByVal vendorIds() As String, ByVal fromDate As Date, ByVal toDate As Date, ByVal userState As Object)
            If (Me.GetTrainingHistoryOperationCompleted Is Nothing) Then
                Me.GetTrainingHistoryOperationCompleted = AddressOf Me.OnGetTrainingHistoryOperationCompleted
            End If
            Me.InvokeAsync("GetTrainingHistory", New Object() {vendorIds, fromDate, toDate}, Me.GetTrainingHistoryOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetTrainingHistoryCompleted with the call's results, error, cancelled flag and
        ''' user state.
        ''' </summary>
        Private Sub OnGetTrainingHistoryOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetTrainingHistoryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetTrainingHistoryCompleted(Me, New GetTrainingHistoryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' month and year go out as plain integers with no client-side check, so a value such as
        ''' month 13 or 0 is sent as is and any rejection comes from the server.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetHighRiskReportListItems", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetHighRiskReportListItems(ByVal month As Integer, ByVal year As Integer) As String
            ' Two boxed integers make up the argument list, month first and year second; swapping
            ' them still compiles because both are Integer.
            Dim results() As Object = Me.Invoke("GetHighRiskReportListItems", New Object() {month, year})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Asynchronous start of the high-risk report request; pair it with
        ''' EndGetHighRiskReportListItems.
        ''' </summary>
        Public Function BeginGetHighRiskReportListItems(ByVal month As Integer, ByVal year As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetHighRiskReportListItems", New Object() {month, year}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes the high-risk report call and casts slot 0 of the results to String.
        ''' </summary>
        Public Function EndGetHighRiskReportListItems(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards to the three-argument overload with a Nothing user state.
        ''' </summary>
        Public Overloads Sub GetHighRiskReportListItemsAsync(ByVal month As Integer, ByVal year As Integer)
            Me.GetHighRiskReportListItemsAsync(month, year, Nothing)
        End Sub
        
        ''' <summary>
        ''' Creates the completion delegate once per instance; later calls skip the check's body and
        ''' reuse it.
        ''' </summary>
        Public Overloads Sub GetHighRiskReportListItemsAsync(ByVal month As Integer, ByVal year As Integer, ByVal userState As Object)
            If (Me.GetHighRiskReportListItemsOperationCompleted Is Nothing) Then
                Me.GetHighRiskReportListItemsOperationCompleted = AddressOf Me.OnGetHighRiskReportListItemsOperationCompleted
            End If
            Me.InvokeAsync("GetHighRiskReportListItems", New Object() {month, year}, Me.GetHighRiskReportListItemsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Fires GetHighRiskReportListItemsCompleted only when a handler is attached; otherwise the
        ''' result is dropped.
        ''' </summary>
        Private Sub OnGetHighRiskReportListItemsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetHighRiskReportListItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetHighRiskReportListItemsCompleted(Me, New GetHighRiskReportListItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same month-and-year shape as the high-risk report, bound to the state-registration
        ''' operation's SOAPAction.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetStateRegistrationListItems", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetStateRegistrationListItems(ByVal month As Integer, ByVal year As Integer) As String
            ' As with the high-risk report, the order month then year in this array must match the
            ' web method's parameter order.
            Dim results() As Object = Me.Invoke("GetStateRegistrationListItems", New Object() {month, year})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begins the state-registration request without blocking the caller.
        ''' </summary>
        Public Function BeginGetStateRegistrationListItems(ByVal month As Integer, ByVal year As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetStateRegistrationListItems", New Object() {month, year}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Waits for and returns the state-registration result, rethrowing any failure.
        ''' </summary>
        Public Function EndGetStateRegistrationListItems(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Convenience overload leaving userState as Nothing.
        ''' </summary>
        Public Overloads Sub GetStateRegistrationListItemsAsync(ByVal month As Integer, ByVal year As Integer)
            Me.GetStateRegistrationListItemsAsync(month, year, Nothing)
        End Sub
        
        ''' <summary>
        ''' Initializes the shared completion delegate if needed, then starts the state-registration
        ''' call.
        ''' </summary>
        Public Overloads Sub GetStateRegistrationListItemsAsync(ByVal month As Integer, ByVal year As Integer, ByVal userState As Object)
            If (Me.GetStateRegistrationListItemsOperationCompleted Is Nothing) Then
                Me.GetStateRegistrationListItemsOperationCompleted = AddressOf Me.OnGetStateRegistrationListItemsOperationCompleted
            End If
            Me.InvokeAsync("GetStateRegistrationListItems", New Object() {month, year}, Me.GetStateRegistrationListItemsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Relays the completed state-registration call to GetStateRegistrationListItemsCompleted
        ''' handlers.
        ''' </summary>
        Private Sub OnGetStateRegistrationListItemsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetStateRegistrationListItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetStateRegistrationListItemsCompleted(Me, New GetStateRegistrationListItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Parameterless operation: the wrapped request element is sent with no child elements.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetAuthorizedVendors", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetAuthorizedVendors() As String
            ' New Object(-1) {} is a zero-length array, because Visual Basic array bounds give the
            ' upper index, not the length; an upper bound of 0 would send one Nothing argument
            ' instead.
            Dim results() As Object = Me.Invoke("GetAuthorizedVendors", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Only the callback and state are needed, since the authorized-vendors operation takes no
        ''' arguments.
        ''' </summary>
        Public Function BeginGetAuthorizedVendors(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAuthorizedVendors", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the authorized-vendors string from slot 0 of the results.
        ''' </summary>
        Public Function EndGetAuthorizedVendors(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the authorized-vendors call with no user state.
        ''' </summary>
        Public Overloads Sub GetAuthorizedVendorsAsync()
            Me.GetAuthorizedVendorsAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' The lazily created delegate is kept and reused by every later authorized-vendors call on
        ''' this instance.
        ''' </summary>
        Public Overloads Sub GetAuthorizedVendorsAsync(ByVal userState As Object)
            If (Me.GetAuthorizedVendorsOperationCompleted Is Nothing) Then
                Me.GetAuthorizedVendorsOperationCompleted = AddressOf Me.OnGetAuthorizedVendorsOperationCompleted
            End If
            Me.InvokeAsync("GetAuthorizedVendors", New Object(-1) {}, Me.GetAuthorizedVendorsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetAuthorizedVendorsCompleted for handlers; no result is stored on the proxy
        ''' itself.
        ''' </summary>
        Private Sub OnGetAuthorizedVendorsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAuthorizedVendorsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAuthorizedVendorsCompleted(Me, New GetAuthorizedVendorsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Another parameterless operation, bound to the terminated-vendors SOAPAction.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetTerminatedVendors", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetTerminatedVendors() As String
            ' Sends an empty argument list; the zero-length array must stay empty to match a web
            ' method without parameters.
            Dim results() As Object = Me.Invoke("GetTerminatedVendors", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Asynchronous start of the terminated-vendors call.
        ''' </summary>
        Public Function BeginGetTerminatedVendors(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetTerminatedVendors", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Finishes the terminated-vendors call and unwraps its single string.
        ''' </summary>
        Public Function EndGetTerminatedVendors(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with userState Nothing.
        ''' </summary>
        Public Overloads Sub GetTerminatedVendorsAsync()
            Me.GetTerminatedVendorsAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Sets up the reused completion delegate once, then queues the terminated-vendors request.
        ''' </summary>
        Public Overloads Sub GetTerminatedVendorsAsync(ByVal userState As Object)
            If (Me.GetTerminatedVendorsOperationCompleted Is Nothing) Then
                Me.GetTerminatedVendorsOperationCompleted = AddressOf Me.OnGetTerminatedVendorsOperationCompleted
            End If
            Me.InvokeAsync("GetTerminatedVendors", New Object(-1) {}, Me.GetTerminatedVendorsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the untyped completion into GetTerminatedVendorsCompleted when someone is
        ''' subscribed.
        ''' </summary>
        Private Sub OnGetTerminatedVendorsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetTerminatedVendorsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetTerminatedVendorsCompleted(Me, New GetTerminatedVendorsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Date-range operation for violation summaries; both dates are serialized as XML dateTime
        ''' values, so any time-of-day part travels with them.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetViolationSummaryListItems", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetViolationSummaryListItems(ByVal fromDate As Date, ByVal toDate As Date) As String
            ' fromDate is packed before toDate; the client does not check that fromDate is not
            ' after toDate.
            Dim results() As Object = Me.Invoke("GetViolationSummaryListItems", New Object() {fromDate, toDate})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Non-blocking start of the violation-summary request.
        ''' </summary>
        Public Function BeginGetViolationSummaryListItems(ByVal fromDate As Date, ByVal toDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetViolationSummaryListItems", New Object() {fromDate, toDate}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks until the violation-summary result is ready, then returns it or rethrows the
        ''' error.
        ''' </summary>
        Public Function EndGetViolationSummaryListItems(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Overload without user state.
        ''' </summary>
        Public Overloads Sub GetViolationSummaryListItemsAsync(ByVal fromDate As Date, ByVal toDate As Date)
            Me.GetViolationSummaryListItemsAsync(fromDate, toDate, Nothing)
        End Sub
        
        ''' <summary>
        ''' Reuses or creates the completion delegate, then starts the violation-summary call
        ''' through InvokeAsync.
        ''' </summary>
        Public Overloads Sub GetViolationSummaryListItemsAsync(ByVal fromDate As Date, ByVal toDate As Date, ByVal userState As Object)
            If (Me.GetViolationSummaryListItemsOperationCompleted Is Nothing) Then
                Me.GetViolationSummaryListItemsOperationCompleted = AddressOf Me.OnGetViolationSummaryListItemsOperationCompleted
            End If
            Me.InvokeAsync("GetViolationSummaryListItems", New Object() {fromDate, toDate}, Me.GetViolationSummaryListItemsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetViolationSummaryListItemsCompleted with the forwarded results and status.
        ''' </summary>
        Private Sub OnGetViolationSummaryListItemsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetViolationSummaryListItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetViolationSummaryListItemsCompleted(Me, New GetViolationSummaryListItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Parameterless operation returning the annual training roster as one string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetAnnualTrainingRosterItems", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetAnnualTrainingRosterItems() As String
            ' Empty argument array, since the web method takes no parameters.
            Dim results() As Object = Me.Invoke("GetAnnualTrainingRosterItems", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begins the roster request; pass the returned IAsyncResult to
        ''' EndGetAnnualTrainingRosterItems.
        ''' </summary>
        Public Function BeginGetAnnualTrainingRosterItems(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAnnualTrainingRosterItems", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes the roster call and returns slot 0 as a String.
        ''' </summary>
        Public Function EndGetAnnualTrainingRosterItems(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the roster call with userState Nothing.
        ''' </summary>
        Public Overloads Sub GetAnnualTrainingRosterItemsAsync()
            Me.GetAnnualTrainingRosterItemsAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' First use wires OnGetAnnualTrainingRosterItemsOperationCompleted into the delegate
        ''' field; later calls reuse it.
        ''' </summary>
        Public Overloads Sub GetAnnualTrainingRosterItemsAsync(ByVal userState As Object)
            If (Me.GetAnnualTrainingRosterItemsOperationCompleted Is Nothing) Then
                Me.GetAnnualTrainingRosterItemsOperationCompleted = AddressOf Me.OnGetAnnualTrainingRosterItemsOperationCompleted
            End If
            Me.InvokeAsync("GetAnnualTrainingRosterItems", New Object(-1) {}, Me.GetAnnualTrainingRosterItemsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Relays the roster completion to GetAnnualTrainingRosterItemsCompleted subscribers, if
        ''' any.
        ''' </summary>
        Private Sub OnGetAnnualTrainingRosterItemsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAnnualTrainingRosterItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAnnualTrainingRosterItemsCompleted(Me, New GetAnnualTrainingRosterItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Single-parameter operation: the request element carries one countyCd child.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorByCounty", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetVendorByCounty(ByVal countyCd As String) As String
            ' The argument array holds exactly one element; a Nothing countyCd is still sent as
            ' that one argument.
            Dim results() As Object = Me.Invoke("GetVendorByCounty", New Object() {countyCd})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Asynchronous start of the county lookup.
        ''' </summary>
        Public Function BeginGetVendorByCounty(ByVal countyCd As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetVendorByCounty", New Object() {countyCd}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the county lookup result or rethrows its failure.
        ''' </summary>
        Public Function EndGetVendorByCounty(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Overload defaulting userState to Nothing.
        ''' </summary>
        Public Overloads Sub GetVendorByCountyAsync(ByVal countyCd As String)
            Me.GetVendorByCountyAsync(countyCd, Nothing)
        End Sub
        
        ''' <summary>
        ''' Creates the county-lookup completion delegate on first use, pointing it at
        ''' OnGetVendorByCountyOperationCompleted.
        ''' </summary>
        Public Overloads Sub GetVendorByCountyAsync(ByVal countyCd As String, ByVal userState As Object)
            If (Me.GetVendorByCountyOperationCompleted Is Nothing) Then
                Me.GetVendorByCountyOperationCompleted = AddressOf Me.OnGetVendorByCountyOperationCompleted
            End If
            ' Starts the county lookup through InvokeAsync; the result reaches callers only
            ' through the completion delegate set up just above.
            Me.InvokeAsync("GetVendorByCounty", New Object() {countyCd}, Me.GetVendorByCountyOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
