' Client proxy operations for the VendorServices SOAP web service: voucher batch and
' reconciliation searches, FA event action dates, peer groups, corporate parents, high-risk
' criteria and fiscal years, and vendor investigation lookups, with every shown function returning
' the reply as a String. Most operations come in three forms built on the inherited
' SoapHttpClientProtocol: a blocking call through Invoke, a Begin/End pair through BeginInvoke and
' EndInvoke, and an event-based Async call through InvokeAsync. On the event-based path, each
' operation lazily stores a callback delegate in its own field. That callback turns the
' framework's InvokeCompletedEventArgs into the operation's own Completed event. The operation
' name string and the order of each argument array must match the service method's name and
' parameter order, because the request message is built from them.
Imports Wic.Vendor

Namespace VendorServices
Partial Public Class VendorServices
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    ''' <summary>
    ''' Starts SearchForVoucherReconciliationViewItems without blocking, and the result arrives
    ''' through the SearchForVoucherReconciliationViewItemsCompleted event. userState comes back
    ''' unchanged in the event args, so a caller with several calls in flight can tell the replies
    ''' apart.
    ''' </summary>
    Public Overloads Sub SearchForVoucherReconciliationViewItemsAsync(ByVal SerialNo As String, ByVal DistributionItemID As Integer, ByVal userState As Object)
        ' The delegate is created on the first async call and reused afterwards, so repeated calls
        ' do not allocate a new one. It points at the private completion handler for this
        ' operation.
        If (Me.SearchForVoucherReconciliationViewItemsOperationCompleted Is Nothing) Then
            Me.SearchForVoucherReconciliationViewItemsOperationCompleted = AddressOf Me.OnSearchForVoucherReconciliationViewItemsOperationCompleted
        End If
        ' InvokeAsync returns at once while the request runs in the background. When the call
        ' finishes, the stored delegate is posted to the synchronization context captured here,
        ' for example a UI thread. SerialNo and the Integer DistributionItemID are sent in this
        ' order.
        Me.InvokeAsync("SearchForVoucherReconciliationViewItems", New Object() {SerialNo, DistributionItemID}, Me.SearchForVoucherReconciliationViewItemsOperationCompleted, userState)
    End Sub

    ''' <summary>
    ''' Completion callback for the event-based call. arg is the InvokeCompletedEventArgs that
    ''' InvokeAsync builds, so the CType below cannot see another type on this path.
    ''' </summary>
    Private Sub OnSearchForVoucherReconciliationViewItemsOperationCompleted(ByVal arg As Object)
        ' SearchForVoucherReconciliationViewItemsCompletedEvent is the hidden backing field VB
        ' generates for the event. When nobody has subscribed, the completion is dropped,
        ' including any Error it carries, and no args object is built.
        If (Not (Me.SearchForVoucherReconciliationViewItemsCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Results holds the reply values with the method's return value at index 0. Error is
            ' set when the call failed, and Cancelled marks a call stopped through CancelAsync.
            ' All four values are passed on unchanged to the subscribers.
            RaiseEvent SearchForVoucherReconciliationViewItemsCompleted(Me, New SearchForVoucherReconciliationViewItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Document/literal, wrapped binding: the action URI goes in the SOAPAction header, and
    ''' VoucherBatchID is written inside a wrapper element named after the method, in the given
    ''' namespace. These strings must match the service's WSDL or the server will not recognize the
    ''' call. CompressionSoapExtension is also attached, and the order of attributes in the list has
    ''' no effect.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SearchForVoucherBatchVouchers", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), CompressionSoapExtension()> _
    Public Function SearchForVoucherBatchVouchers(ByVal VoucherBatchID As String) As String
        ' Blocking call: Invoke sends the request and waits for the reply. A SOAP fault or
        ' transport failure surfaces here as an exception, not as a return value.
        Dim results() As Object = Me.Invoke("SearchForVoucherBatchVouchers", New Object() {VoucherBatchID})
        ' Invoke returns the return value followed by any out parameters, so index 0 is the method
        ' result. If that slot is Nothing, CType yields Nothing rather than an empty string.
        Return CType(results(0), String)
    End Function

    ''' <summary>
    ''' First half of the IAsyncResult pattern: the request starts and control returns at once.
    ''' callback, when not Nothing, runs after the reply arrives, and asyncState is exposed as
    ''' AsyncState on the returned IAsyncResult.
    ''' </summary>
    Public Function BeginSearchForVoucherBatchVouchers(ByVal VoucherBatchID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("SearchForVoucherBatchVouchers", New Object() {VoucherBatchID}, callback, asyncState)
    End Function

    Public Function EndSearchForVoucherBatchVouchers(ByVal asyncResult As System.IAsyncResult) As String
        ' asyncResult must come from the matching BeginSearchForVoucherBatchVouchers call.
        ' EndInvoke waits if the reply has not arrived yet and rethrows any fault from the call
        ' here.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    Public Overloads Sub SearchForVoucherBatchVouchersAsync(ByVal VoucherBatchID As String)
        ' Forwards Nothing as userState, so the completion event carries no caller state for this
        ' call.
        Me.SearchForVoucherBatchVouchersAsync(VoucherBatchID, Nothing)
    End Sub

    Public Overloads Sub SearchForVoucherBatchVouchersAsync(ByVal VoucherBatchID As String, ByVal userState As Object)
        ' Same lazy, one-time delegate setup as the other event-based operations, keyed to this
        ' operation's own field so completions never cross between operations.
        If (Me.SearchForVoucherBatchVouchersOperationCompleted Is Nothing) Then
            Me.SearchForVoucherBatchVouchersOperationCompleted = AddressOf Me.OnSearchForVoucherBatchVouchersOperationCompleted
        End If
        ' The single-element array carries VoucherBatchID as the only service parameter. Control
        ' returns before the reply arrives, and the result is delivered through
        ' SearchForVoucherBatchVouchersCompleted.
        Me.InvokeAsync("SearchForVoucherBatchVouchers", New Object() {VoucherBatchID}, Me.SearchForVoucherBatchVouchersOperationCompleted, userState)
    End Sub

    Private Sub OnSearchForVoucherBatchVouchersOperationCompleted(ByVal arg As Object)
        ' Without a subscriber the result is discarded, so a caller that needs the outcome must
        ' attach the handler before calling SearchForVoucherBatchVouchersAsync.
        If (Not (Me.SearchForVoucherBatchVouchersCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The framework's generic completion data is rewrapped as the operation-specific args
            ' type, which subscribers receive with this proxy as sender.
            RaiseEvent SearchForVoucherBatchVouchersCompleted(Me, New SearchForVoucherBatchVouchersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Same binding as the other operations, with SerialNo as the only wrapped parameter. Renaming
    ''' the VB parameter would also rename its element in the request, because wrapped literal
    ''' serialization uses the parameter name.
    ''' </summary>
    <CompressionSoapExtension(), System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SearchForVoucherReconciliations", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function SearchForVoucherReconciliations(ByVal SerialNo As String) As String
        ' Blocks the calling thread until the service replies or the request fails, so UI code
        ' should prefer the Async or Begin form.
        Dim results() As Object = Me.Invoke("SearchForVoucherReconciliations", New Object() {SerialNo})
        Return CType(results(0), String)
    End Function

    ''' <summary>
    ''' Returns the IAsyncResult for EndSearchForVoucherReconciliations. The request is already
    ''' under way when this returns.
    ''' </summary>
    Public Function BeginSearchForVoucherReconciliations(ByVal SerialNo As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("SearchForVoucherReconciliations", New Object() {SerialNo}, callback, asyncState)
    End Function

    Public Function EndSearchForVoucherReconciliations(ByVal asyncResult As System.IAsyncResult) As String
        ' EndInvoke also completes the call's bookkeeping, so each Begin call should be paired
        ' with exactly one End call.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    Public Overloads Sub SearchForVoucherReconciliationsAsync(ByVal SerialNo As String)
        ' Parameterless-state overload that delegates to the userState overload below.
        Me.SearchForVoucherReconciliationsAsync(SerialNo, Nothing)
    End Sub

    Public Overloads Sub SearchForVoucherReconciliationsAsync(ByVal SerialNo As String, ByVal userState As Object)
        If (Me.SearchForVoucherReconciliationsOperationCompleted Is Nothing) Then
            Me.SearchForVoucherReconciliationsOperationCompleted = AddressOf Me.OnSearchForVoucherReconciliationsOperationCompleted
        End If
        ' SerialNo goes out as the sole argument. Several calls may be in flight at once, and
        ' userState is what tells their completions apart.
        Me.InvokeAsync("SearchForVoucherReconciliations", New Object() {SerialNo}, Me.SearchForVoucherReconciliationsOperationCompleted, userState)
    End Sub

    Private Sub OnSearchForVoucherReconciliationsOperationCompleted(ByVal arg As Object)
        ' The check on the backing field avoids building event args when nothing listens;
        ' RaiseEvent alone would also do nothing in that case.
        If (Not (Me.SearchForVoucherReconciliationsCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent SearchForVoucherReconciliationsCompleted(Me, New SearchForVoucherReconciliationsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' GetFAEventActionDates takes no parameters, so its wrapper element in the request has no
    ''' children.
    ''' </summary>
    <CompressionSoapExtension(), System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetFAEventActionDates", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function GetFAEventActionDates() As String
        ' New Object(-1) {} is a zero-length array (upper bound -1), which matches a web method
        ' with no parameters.
        Dim results() As Object = Me.Invoke("GetFAEventActionDates", New Object(-1) {})
        Return CType(results(0), String)
    End Function

    Public Function BeginGetFAEventActionDates(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' With no service arguments, the Begin form takes only the callback and state, and passes
        ' the same empty argument array.
        Return Me.BeginInvoke("GetFAEventActionDates", New Object(-1) {}, callback, asyncState)
    End Function

    Public Function EndGetFAEventActionDates(ByVal asyncResult As System.IAsyncResult) As String
        ' The reply is read from index 0 exactly as in the blocking form. Any failure is raised
        ' here rather than in BeginGetFAEventActionDates.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    Public Overloads Sub GetFAEventActionDatesAsync()
        ' Starts the call with Nothing as userState.
        Me.GetFAEventActionDatesAsync(Nothing)
    End Sub

    Public Overloads Sub GetFAEventActionDatesAsync(ByVal userState As Object)
        If (Me.GetFAEventActionDatesOperationCompleted Is Nothing) Then
            Me.GetFAEventActionDatesOperationCompleted = AddressOf Me.OnGetFAEventActionDatesOperationCompleted
        End If
        ' The empty argument array is sent, and the result comes back through
        ' GetFAEventActionDatesCompleted.
        Me.InvokeAsync("GetFAEventActionDates", New Object(-1) {}, Me.GetFAEventActionDatesOperationCompleted, userState)
    End Sub

    Private Sub OnGetFAEventActionDatesOperationCompleted(ByVal arg As Object)
        ' Errors from this call reach callers only through the Error property of the raised event,
        ' and only when someone has subscribed.
        If (Not (Me.GetFAEventActionDatesCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetFAEventActionDatesCompleted(Me, New GetFAEventActionDatesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' GetPeerGroups is parameterless, and its action URI and namespaces follow the same pattern as
    ''' the rest of this class.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetPeerGroups", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), CompressionSoapExtension()> _
    Public Function GetPeerGroups() As String
        ' Zero-length argument array; the String reply is returned as the service sent it, with no
        ' parsing in the proxy.
        Dim results() As Object = Me.Invoke("GetPeerGroups", New Object(-1) {})
        Return CType(results(0), String)
    End Function

    Public Function BeginGetPeerGroups(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Starts GetPeerGroups asynchronously. The caller must keep the returned IAsyncResult to
        ' call EndGetPeerGroups.
        Return Me.BeginInvoke("GetPeerGroups", New Object(-1) {}, callback, asyncState)
    End Function

    Public Function EndGetPeerGroups(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    Public Overloads Sub GetPeerGroupsAsync()
        Me.GetPeerGroupsAsync(Nothing)
    End Sub

    Public Overloads Sub GetPeerGroupsAsync(ByVal userState As Object)
        ' The completion delegate is set up lazily on the first GetPeerGroupsAsync call and shared
        ' by all later ones.
        If (Me.GetPeerGroupsOperationCompleted Is Nothing) Then
            Me.GetPeerGroupsOperationCompleted = AddressOf Me.OnGetPeerGroupsOperationCompleted
        End If
        Me.InvokeAsync("GetPeerGroups", New Object(-1) {}, Me.GetPeerGroupsOperationCompleted, userState)
    End Sub

    Private Sub OnGetPeerGroupsOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetPeerGroupsCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Subscribers of GetPeerGroupsCompleted get the reply, the error, the cancel flag and
            ' the caller's userState together.
            RaiseEvent GetPeerGroupsCompleted(Me, New GetPeerGroupsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' GetCorporateParents takes no parameters. Of the corporate-parent calls here, only
    ''' GetCorporateParentsForVendor takes an argument.
    ''' </summary>
    <CompressionSoapExtension(), System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetCorporateParents", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function GetCorporateParents() As String
        ' Synchronous fetch with an empty argument array. The string in results(0) is handed back
        ' as is.
        Dim results() As Object = Me.Invoke("GetCorporateParents", New Object(-1) {})
        Return CType(results(0), String)
    End Function

    Public Function BeginGetCorporateParents(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetCorporateParents", New Object(-1) {}, callback, asyncState)
    End Function

    Public Function EndGetCorporateParents(ByVal asyncResult As System.IAsyncResult) As String
        ' Completes a call started by BeginGetCorporateParents and rethrows any failure from it.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    Public Overloads Sub GetCorporateParentsAsync()
        Me.GetCorporateParentsAsync(Nothing)
    End Sub

    Public Overloads Sub GetCorporateParentsAsync(ByVal userState As Object)
        If (Me.GetCorporateParentsOperationCompleted Is Nothing) Then
            Me.GetCorporateParentsOperationCompleted = AddressOf Me.OnGetCorporateParentsOperationCompleted
        End If
        ' No arguments are sent, and the reply arrives through GetCorporateParentsCompleted.
        Me.InvokeAsync("GetCorporateParents", New Object(-1) {}, Me.GetCorporateParentsOperationCompleted, userState)
    End Sub

    Private Sub OnGetCorporateParentsOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetCorporateParentsCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetCorporateParentsCompleted(Me, New GetCorporateParentsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Despite its name, GetCorporateParentsDataTable is typed here as returning a String, like the
    ''' other operations, and the proxy does no conversion to a table.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetCorporateParentsDataTable", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), CompressionSoapExtension()> _
    Public Function GetCorporateParentsDataTable() As String
        ' The empty array matches the parameterless service method.
        Dim results() As Object = Me.Invoke("GetCorporateParentsDataTable", New Object(-1) {})
        Return CType(results(0), String)
    End Function

    Public Function BeginGetCorporateParentsDataTable(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetCorporateParentsDataTable", New Object(-1) {}, callback, asyncState)
    End Function

    Public Function EndGetCorporateParentsDataTable(ByVal asyncResult As System.IAsyncResult) As String
        ' Paired with BeginGetCorporateParentsDataTable. The cast expects a String reply, the same
        ' as the blocking form.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    Public Overloads Sub GetCorporateParentsDataTableAsync()
        Me.GetCorporateParentsDataTableAsync(Nothing)
    End Sub

    Public Overloads Sub GetCorporateParentsDataTableAsync(ByVal userState As Object)
        If (Me.GetCorporateParentsDataTableOperationCompleted Is Nothing) Then
            Me.GetCorporateParentsDataTableOperationCompleted = AddressOf Me.OnGetCorporateParentsDataTableOperationCompleted
        End If
        ' The result is delivered through GetCorporateParentsDataTableCompleted on the captured
        ' synchronization context.
        Me.InvokeAsync("GetCorporateParentsDataTable", New Object(-1) {}, Me.GetCorporateParentsDataTableOperationCompleted, userState)
    End Sub

    Private Sub OnGetCorporateParentsDataTableOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetCorporateParentsDataTableCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetCorporateParentsDataTableCompleted(Me, New GetCorporateParentsDataTableCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' VendorID is sent as a string element, so any numeric identifier must be converted to text by
    ''' the caller before this call.
    ''' </summary>
    <CompressionSoapExtension(), System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetCorporateParentsForVendor", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function GetCorporateParentsForVendor(ByVal VendorID As String) As String
        ' One-element argument array holding VendorID in the position the service expects.
        Dim results() As Object = Me.Invoke("GetCorporateParentsForVendor", New Object() {VendorID})
        Return CType(results(0), String)
    End Function

    Public Function BeginGetCorporateParentsForVendor(ByVal VendorID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' The argument array for the asynchronous start matches the blocking form, so both produce
        ' the same request message.
        Return Me.BeginInvoke("GetCorporateParentsForVendor", New Object() {VendorID}, callback, asyncState)
    End Function

    Public Function EndGetCorporateParentsForVendor(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    Public Overloads Sub GetCorporateParentsForVendorAsync(ByVal VendorID As String)
        Me.GetCorporateParentsForVendorAsync(VendorID, Nothing)
    End Sub

    Public Overloads Sub GetCorporateParentsForVendorAsync(ByVal VendorID As String, ByVal userState As Object)
        If (Me.GetCorporateParentsForVendorOperationCompleted Is Nothing) Then
            Me.GetCorporateParentsForVendorOperationCompleted = AddressOf Me.OnGetCorporateParentsForVendorOperationCompleted
        End If
        ' VendorID is captured in the argument array at call time. Changing the caller's variable
        ' afterwards does not affect the request already started.
        Me.InvokeAsync("GetCorporateParentsForVendor", New Object() {VendorID}, Me.GetCorporateParentsForVendorOperationCompleted, userState)
    End Sub

    Private Sub OnGetCorporateParentsForVendorOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetCorporateParentsForVendorCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Completions of GetCorporateParentsForVendor are raised only to subscribers of its
            ' own event, never to the parameterless GetCorporateParents event.
            RaiseEvent GetCorporateParentsForVendorCompleted(Me, New GetCorporateParentsForVendorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' GetHighRiskCriterias takes no parameters. GetHighRiskFiscalYearCriteria below is the form
    ''' filtered by fiscal year.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetHighRiskCriterias", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), CompressionSoapExtension()> _
    Public Function GetHighRiskCriterias() As String
        ' Synchronous, parameterless call. The returned string comes straight from results(0).
        Dim results() As Object = Me.Invoke("GetHighRiskCriterias", New Object(-1) {})
        Return CType(results(0), String)
    End Function

    Public Function BeginGetHighRiskCriterias(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Starts GetHighRiskCriterias in the background and returns the handle for
        ' EndGetHighRiskCriterias.
        Return Me.BeginInvoke("GetHighRiskCriterias", New Object(-1) {}, callback, asyncState)
    End Function

    Public Function EndGetHighRiskCriterias(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    Public Overloads Sub GetHighRiskCriteriasAsync()
        Me.GetHighRiskCriteriasAsync(Nothing)
    End Sub

    Public Overloads Sub GetHighRiskCriteriasAsync(ByVal userState As Object)
        If (Me.GetHighRiskCriteriasOperationCompleted Is Nothing) Then
            Me.GetHighRiskCriteriasOperationCompleted = AddressOf Me.OnGetHighRiskCriteriasOperationCompleted
        End If
        ' Sends the empty argument array and returns at once. The result is delivered through
        ' GetHighRiskCriteriasCompleted.
        Me.InvokeAsync("GetHighRiskCriterias", New Object(-1) {}, Me.GetHighRiskCriteriasOperationCompleted, userState)
    End Sub

    Private Sub OnGetHighRiskCriteriasOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetHighRiskCriteriasCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetHighRiskCriteriasCompleted(Me, New GetHighRiskCriteriasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' GetHighRiskFiscalYears takes no arguments. Its reply is the caller's source of fiscal year
    ''' values for the year-based calls below.
    ''' </summary>
    <CompressionSoapExtension(), System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetHighRiskFiscalYears", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function GetHighRiskFiscalYears() As String
        ' Blocking fetch. A failure raises an exception here instead of returning an empty string.
        Dim results() As Object = Me.Invoke("GetHighRiskFiscalYears", New Object(-1) {})
        Return CType(results(0), String)
    End Function

    Public Function BeginGetHighRiskFiscalYears(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetHighRiskFiscalYears", New Object(-1) {}, callback, asyncState)
    End Function

    Public Function EndGetHighRiskFiscalYears(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    Public Overloads Sub GetHighRiskFiscalYearsAsync()
        Me.GetHighRiskFiscalYearsAsync(Nothing)
    End Sub

    Public Overloads Sub GetHighRiskFiscalYearsAsync(ByVal userState As Object)
        If (Me.GetHighRiskFiscalYearsOperationCompleted Is Nothing) Then
            Me.GetHighRiskFiscalYearsOperationCompleted = AddressOf Me.OnGetHighRiskFiscalYearsOperationCompleted
        End If
        ' The result arrives through GetHighRiskFiscalYearsCompleted, carrying whatever userState
        ' was passed.
        Me.InvokeAsync("GetHighRiskFiscalYears", New Object(-1) {}, Me.GetHighRiskFiscalYearsOperationCompleted, userState)
    End Sub

    Private Sub OnGetHighRiskFiscalYearsOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetHighRiskFiscalYearsCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetHighRiskFiscalYearsCompleted(Me, New GetHighRiskFiscalYearsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Two wrapped parameters, vendorID then fiscalYear, both sent as strings, so a year must be
    ''' formatted as text by the caller.
    ''' </summary>
    <CompressionSoapExtension(), System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetTipVendorInvestigation", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function GetTipVendorInvestigation(ByVal vendorID As String, ByVal fiscalYear As String) As String
        ' The array order must stay vendorID, fiscalYear. Swapping the two would send each value
        ' under the other's element.
        Dim results() As Object = Me.Invoke("GetTipVendorInvestigation", New Object() {vendorID, fiscalYear})
        Return CType(results(0), String)
    End Function

    Public Function BeginGetTipVendorInvestigation(ByVal vendorID As String, ByVal fiscalYear As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Same two-argument array as the blocking form, followed by the callback and state.
        Return Me.BeginInvoke("GetTipVendorInvestigation", New Object() {vendorID, fiscalYear}, callback, asyncState)
    End Function

    Public Function EndGetTipVendorInvestigation(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    Public Overloads Sub GetTipVendorInvestigationAsync(ByVal vendorID As String, ByVal fiscalYear As String)
        ' Forwards both arguments with Nothing as userState.
        Me.GetTipVendorInvestigationAsync(vendorID, fiscalYear, Nothing)
    End Sub

    Public Overloads Sub GetTipVendorInvestigationAsync(ByVal vendorID As String, ByVal fiscalYear As String, ByVal userState As Object)
        If (Me.GetTipVendorInvestigationOperationCompleted Is Nothing) Then
            Me.GetTipVendorInvestigationOperationCompleted = AddressOf Me.OnGetTipVendorInvestigationOperationCompleted
        End If
        ' Both arguments travel in the same order as in the synchronous form. The reply arrives
        ' through GetTipVendorInvestigationCompleted.
        Me.InvokeAsync("GetTipVendorInvestigation", New Object() {vendorID, fiscalYear}, Me.GetTipVendorInvestigationOperationCompleted, userState)
    End Sub

    Private Sub OnGetTipVendorInvestigationOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetTipVendorInvestigationCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Subscribers see the outcome for the vendorID and fiscalYear pair only through the
            ' userState they supplied, because the event args built here carry no copy of the
            ' arguments.
            RaiseEvent GetTipVendorInvestigationCompleted(Me, New GetTipVendorInvestigationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' fiscalYear is the only parameter and is sent as a string element.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetHighRiskFiscalYearCriteria", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), CompressionSoapExtension()> _
    Public Function GetHighRiskFiscalYearCriteria(ByVal fiscalYear As String) As String
        ' One-element argument array holding fiscalYear. The reply string is returned unchanged.
        Dim results() As Object = Me.Invoke("GetHighRiskFiscalYearCriteria", New Object() {fiscalYear})
        Return CType(results(0), String)
    End Function

    Public Function BeginGetHighRiskFiscalYearCriteria(ByVal fiscalYear As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Starts GetHighRiskFiscalYearCriteria asynchronously. The result is read later through
        ' EndGetHighRiskFiscalYearCriteria.
        Return Me.BeginInvoke("GetHighRiskFiscalYearCriteria", New Object() {fiscalYear}, callback, asyncState)
    End Function

    Public Function EndGetHighRiskFiscalYearCriteria(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    Public Overloads Sub GetHighRiskFiscalYearCriteriaAsync(ByVal fiscalYear As String)
        Me.GetHighRiskFiscalYearCriteriaAsync(fiscalYear, Nothing)
    End Sub

    Public Overloads Sub GetHighRiskFiscalYearCriteriaAsync(ByVal fiscalYear As String, ByVal userState As Object)
        If (Me.GetHighRiskFiscalYearCriteriaOperationCompleted Is Nothing) Then
            Me.GetHighRiskFiscalYearCriteriaOperationCompleted = AddressOf Me.OnGetHighRiskFiscalYearCriteriaOperationCompleted
        End If
        ' Sends fiscalYear without blocking. The reply is delivered through
        ' GetHighRiskFiscalYearCriteriaCompleted with the caller's userState.
        Me.InvokeAsync("GetHighRiskFiscalYearCriteria", New Object() {fiscalYear}, Me.GetHighRiskFiscalYearCriteriaOperationCompleted, userState)
    End Sub

    Private Sub OnGetHighRiskFiscalYearCriteriaOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetHighRiskFiscalYearCriteriaCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The typed args for this operation are built from the same four framework values as
            ' in every other completion handler in this class.
            RaiseEvent GetHighRiskFiscalYearCriteriaCompleted(Me, New GetHighRiskFiscalYearCriteriaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

End Class
End Namespace
