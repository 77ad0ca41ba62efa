' Exposes voucher, vendor, training and report operations of a SOAP service as client calls, each
' in three forms: a blocking call, a Begin/End pair and an event-based Async overload pair. Each
' form passes the operation name and a positional argument array to the base
' SoapHttpClientProtocol. The base class finds the attributed method with that name, serializes
' the arguments as a wrapped literal document and sends it to the proxy's Url. The Async path
' creates one completion delegate per operation on first use, keeps it in a field and reuses it.
' That delegate turns the base class's InvokeCompletedEventArgs into the operation's Completed
' event. Replies come back as an object array whose first element is the return value, so a Begin
' call must be paired with its End method to get that value or the error.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization
Imports WIC.ServiceAgents.Extensions
Imports WIC.Vendor
Namespace VendorServices
    
    Partial Public Class VendorServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' The base class reads these attributes from the method whose name matches the Invoke
        ''' string. So the Begin and Async variants, which carry no attributes of their own, use
        ''' this Action URI, these namespaces and the CompressionSoapExtension through the name
        ''' "PostVoucherBatch". Renaming this method without changing the strings breaks all three
        ''' forms.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/PostVoucherBatch", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtension()>  _
        Public Sub PostVoucherBatch(ByVal VoucherBatchID As Integer)
            ' No return value is read. A SOAP fault is thrown on the calling thread as a
            ' SoapException, and a transport failure as a WebException.
            Me.Invoke("PostVoucherBatch", New Object() {VoucherBatchID})
        End Sub
        
        ''' <summary>
        ''' Starts the request without blocking. The callback runs when the reply arrives, and
        ''' asyncState is carried in the returned IAsyncResult so the callback can find its context.
        ''' </summary>
        Public Function BeginPostVoucherBatch(ByVal VoucherBatchID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("PostVoucherBatch", New Object() {VoucherBatchID}, callback, asyncState)
        End Function
        
        Public Sub EndPostVoucherBatch(ByVal asyncResult As System.IAsyncResult)
            ' Must be called once with the IAsyncResult from BeginPostVoucherBatch. A fault from
            ' the asynchronous call is rethrown here, not in the callback.
            Me.EndInvoke(asyncResult)
        End Sub
        
        ''' <summary>
        ''' With Nothing as user state, a Completed handler cannot tell this call apart from other
        ''' pending PostVoucherBatch calls.
        ''' </summary>
        Public Overloads Sub PostVoucherBatchAsync(ByVal VoucherBatchID As Integer)
            Me.PostVoucherBatchAsync(VoucherBatchID, Nothing)
        End Sub
        
        ''' <summary>
        ''' A distinct userState lets handlers match completions to requests and lets CancelAsync
        ''' target this call. The base class rejects a userState that a still-pending call is
        ''' already using.
        ''' </summary>
        Public Overloads Sub PostVoucherBatchAsync(ByVal VoucherBatchID As Integer, ByVal userState As Object)
            ' The delegate is created once per proxy instance and stored, so later calls reuse it
            ' instead of allocating a new one.
            If (Me.PostVoucherBatchOperationCompleted Is Nothing) Then
                Me.PostVoucherBatchOperationCompleted = AddressOf Me.OnPostVoucherBatchOperationCompleted
            End If
            ' Returns at once. The base class posts the completion through the synchronization
            ' context captured when the call started, so in a UI application the handler runs on
            ' the UI thread.
            Me.InvokeAsync("PostVoucherBatch", New Object() {VoucherBatchID}, Me.PostVoucherBatchOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This operation returns nothing, so only the error, the cancellation flag and the user
        ''' state are forwarded, using the plain AsyncCompletedEventArgs instead of a
        ''' results-carrying type.
        ''' </summary>
        Private Sub OnPostVoucherBatchOperationCompleted(ByVal arg As Object)
            ' PostVoucherBatchCompletedEvent is the event's backing field. When no handler is
            ' attached, the check skips the cast and the allocation, since RaiseEvent would do
            ' nothing anyway.
            If (Not (Me.PostVoucherBatchCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Failures on this path do not throw; handlers must check Error and Cancelled
                ' before trusting that the batch was posted.
                RaiseEvent PostVoucherBatchCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The order of these two attributes has no effect; the base class looks each one up by
        ''' type.
        ''' </summary>
        <CompressionSoapExtension()>  _
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorBillingStatementData", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetVendorBillingStatementData(ByVal VendorId As String, ByVal VoucherBatchId As String) As String
            ' The array is positional and must follow the declared parameter order, VendorId then
            ' VoucherBatchId. Swapping the two would send each value under the other's element
            ' name.
            Dim results() As Object = Me.Invoke("GetVendorBillingStatementData", New Object() {VendorId, VoucherBatchId})
            ' Element 0 is the return value. If the reply element is nil, CType turns Nothing into
            ' a Nothing string rather than throwing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' VoucherBatchId is a String here, unlike the Integer taken by PostVoucherBatch, so
        ''' callers holding a numeric batch id must format it themselves.
        ''' </summary>
        Public Function BeginGetVendorBillingStatementData(ByVal VendorId As String, ByVal VoucherBatchId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetVendorBillingStatementData", New Object() {VendorId, VoucherBatchId}, callback, asyncState)
        End Function
        
        Public Function EndGetVendorBillingStatementData(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any fault captured during the asynchronous call, then unwraps element 0 as
            ' the blocking call does.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetVendorBillingStatementDataAsync(ByVal VendorId As String, ByVal VoucherBatchId As String)
            Me.GetVendorBillingStatementDataAsync(VendorId, VoucherBatchId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Each operation has its own cached delegate field, so a completion is routed only to this
        ''' operation's event even when several operations are pending on one proxy.
        ''' </summary>
        Public Overloads Sub GetVendorBillingStatementDataAsync(ByVal VendorId As String, ByVal VoucherBatchId As String, ByVal userState As Object)
            If (Me.GetVendorBillingStatementDataOperationCompleted Is Nothing) Then
                Me.GetVendorBillingStatementDataOperationCompleted = AddressOf Me.OnGetVendorBillingStatementDataOperationCompleted
            End If
            ' This array must match the one built in GetVendorBillingStatementData, because both
            ' are serialized against that method's signature.
            Me.InvokeAsync("GetVendorBillingStatementData", New Object() {VendorId, VoucherBatchId}, Me.GetVendorBillingStatementDataOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetVendorBillingStatementDataOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetVendorBillingStatementDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The whole Results array is passed on, and handlers read the returned string from
                ' the event args.
                RaiseEvent GetVendorBillingStatementDataCompleted(Me, New GetVendorBillingStatementDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' All three parameters are XML documents passed as strings, not as typed objects.
        ''' </summary>
        <CompressionSoapExtension()>  _
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveVoucherDetails", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveVoucherDetails(ByVal voucherReconciliationXml As String, ByVal voucherDetailItemsXml As String, ByVal voucherReconciliationRejectionsXml As String) As String
            ' The serializer sends each XML string as escaped text, not as child elements, so the
            ' service must parse each document itself. The order is reconciliation, detail items,
            ' then rejections.
            Dim results() As Object = Me.Invoke("SaveVoucherDetails", New Object() {voucherReconciliationXml, voucherDetailItemsXml, voucherReconciliationRejectionsXml})
            ' The reply is a single string that is returned without being examined or parsed.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Uses the same three-argument order as SaveVoucherDetails. The asyncState goes last,
        ''' after the callback.
        ''' </summary>
        Public Function BeginSaveVoucherDetails(ByVal voucherReconciliationXml As String, ByVal voucherDetailItemsXml As String, ByVal voucherReconciliationRejectionsXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveVoucherDetails", New Object() {voucherReconciliationXml, voucherDetailItemsXml, voucherReconciliationRejectionsXml}, callback, asyncState)
        End Function
        
        Public Function EndSaveVoucherDetails(ByVal asyncResult As System.IAsyncResult) As String
            ' Must receive the IAsyncResult from BeginSaveVoucherDetails on this same proxy
            ' instance; a result from another operation's Begin call is not valid here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveVoucherDetailsAsync(ByVal voucherReconciliationXml As String, ByVal voucherDetailItemsXml As String, ByVal voucherReconciliationRejectionsXml As String)
            Me.SaveVoucherDetailsAsync(voucherReconciliationXml, voucherDetailItemsXml, voucherReconciliationRejectionsXml, Nothing)
        End Sub
        
        Public Overloads Sub SaveVoucherDetailsAsync(ByVal voucherReconciliationXml As String, ByVal voucherDetailItemsXml As String, ByVal voucherReconciliationRejectionsXml As String, ByVal userState As Object)
            ' On first use, fills the delegate field dedicated to SaveVoucherDetails.
            If (Me.SaveVoucherDetailsOperationCompleted Is Nothing) Then
                Me.SaveVoucherDetailsOperationCompleted = AddressOf Me.OnSaveVoucherDetailsOperationCompleted
            End If
            ' The three XML strings are sent in the same positional order as in the blocking call.
            Me.InvokeAsync("SaveVoucherDetails", New Object() {voucherReconciliationXml, voucherDetailItemsXml, voucherReconciliationRejectionsXml}, Me.SaveVoucherDetailsOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveVoucherDetailsOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveVoucherDetailsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results holds the single returned string, which reaches handlers through
                ' SaveVoucherDetailsCompletedEventArgs together with any error.
                RaiseEvent SaveVoucherDetailsCompleted(Me, New SaveVoucherDetailsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The whole voucher batch travels as one XML string, escaped as text in the same way as
        ''' the SaveVoucherDetails parameters.
        ''' </summary>
        <CompressionSoapExtension()>  _
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/UpdateVoucherBatchTotals", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateVoucherBatchTotals(ByVal voucherBatchXml As String) As String
            ' Blocks until the service replies. Faults are thrown here, as in the other blocking
            ' calls.
            Dim results() As Object = Me.Invoke("UpdateVoucherBatchTotals", New Object() {voucherBatchXml})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginUpdateVoucherBatchTotals(ByVal voucherBatchXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' asyncState is not sent to the service; it only comes back through the IAsyncResult.
            Return Me.BeginInvoke("UpdateVoucherBatchTotals", New Object() {voucherBatchXml}, callback, asyncState)
        End Function
        
        Public Function EndUpdateVoucherBatchTotals(ByVal asyncResult As System.IAsyncResult) As String
            ' Unwraps the reply string after any stored fault has been rethrown.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub UpdateVoucherBatchTotalsAsync(ByVal voucherBatchXml As String)
            Me.UpdateVoucherBatchTotalsAsync(voucherBatchXml, Nothing)
        End Sub
        
        Public Overloads Sub UpdateVoucherBatchTotalsAsync(ByVal voucherBatchXml As String, ByVal userState As Object)
            ' The delegate field for this operation is filled on first use and kept for later
            ' calls.
            If (Me.UpdateVoucherBatchTotalsOperationCompleted Is Nothing) Then
                Me.UpdateVoucherBatchTotalsOperationCompleted = AddressOf Me.OnUpdateVoucherBatchTotalsOperationCompleted
            End If
            ' The base class runs the request in the background. The outcome arrives only through
            ' UpdateVoucherBatchTotalsCompleted.
            Me.InvokeAsync("UpdateVoucherBatchTotals", New Object() {voucherBatchXml}, Me.UpdateVoucherBatchTotalsOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateVoucherBatchTotalsOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdateVoucherBatchTotalsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers attached after the call completes get nothing, because the event is
                ' raised once, when the completion is posted.
                RaiseEvent UpdateVoucherBatchTotalsCompleted(Me, New UpdateVoucherBatchTotalsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This is the only operation here declared to return Object rather than String.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorListings", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtension()>  _
        Public Function GetVendorListings(ByVal isByVendorId As Boolean) As Object
            ' The Boolean is sent as an xs:boolean element under the name isByVendorId.
            Dim results() As Object = Me.Invoke("GetVendorListings", New Object() {isByVendorId})
            ' No cast is applied. The declared Object return gives the serializer no fixed type to
            ' convert into, so callers must check the runtime type of what comes back before using
            ' it.
            Return results(0)
        End Function
        
        Public Function BeginGetVendorListings(ByVal isByVendorId As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Nothing is sent until the base class starts the background request. The callback
            ' gets the IAsyncResult needed by EndGetVendorListings.
            Return Me.BeginInvoke("GetVendorListings", New Object() {isByVendorId}, callback, asyncState)
        End Function
        
        Public Function EndGetVendorListings(ByVal asyncResult As System.IAsyncResult) As Object
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns element 0 as is, matching the untyped value of the blocking call.
            Return results(0)
        End Function
        
        Public Overloads Sub GetVendorListingsAsync(ByVal isByVendorId As Boolean)
            Me.GetVendorListingsAsync(isByVendorId, Nothing)
        End Sub
        
        Public Overloads Sub GetVendorListingsAsync(ByVal isByVendorId As Boolean, ByVal userState As Object)
            ' Delegate creation follows the same create-once rule as the other Async overloads.
            If (Me.GetVendorListingsOperationCompleted Is Nothing) Then
                Me.GetVendorListingsOperationCompleted = AddressOf Me.OnGetVendorListingsOperationCompleted
            End If
            ' isByVendorId is boxed into the argument array; the base class serializes it by the
            ' parameter's declared Boolean type.
            Me.InvokeAsync("GetVendorListings", New Object() {isByVendorId}, Me.GetVendorListingsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetVendorListingsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetVendorListingsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Results array is forwarded whole. Its element 0 is the same untyped object
                ' that GetVendorListings returns.
                RaiseEvent GetVendorListingsCompleted(Me, New GetVendorListingsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The blocking, Begin and Async variants all send trainingId as an integer element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetTrainingAttended", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtension()>  _
        Public Function GetTrainingAttended(ByVal trainingId As Integer) As String
            ' A single Integer argument becomes the only element of the wrapped request.
            Dim results() As Object = Me.Invoke("GetTrainingAttended", New Object() {trainingId})
            ' The reply string is passed through unchanged, or as Nothing when the reply element
            ' is nil.
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetTrainingAttended(ByVal trainingId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The callback fires on a thread-pool thread, not on the caller's synchronization
            ' context; only the Async overloads marshal back.
            Return Me.BeginInvoke("GetTrainingAttended", New Object() {trainingId}, callback, asyncState)
        End Function
        
        Public Function EndGetTrainingAttended(ByVal asyncResult As System.IAsyncResult) As String
            ' A fault during the asynchronous call is rethrown here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetTrainingAttendedAsync(ByVal trainingId As Integer)
            Me.GetTrainingAttendedAsync(trainingId, Nothing)
        End Sub
        
        Public Overloads Sub GetTrainingAttendedAsync(ByVal trainingId As Integer, ByVal userState As Object)
            ' Gives GetTrainingAttended its own delegate field, filled on first use.
            If (Me.GetTrainingAttendedOperationCompleted Is Nothing) Then
                Me.GetTrainingAttendedOperationCompleted = AddressOf Me.OnGetTrainingAttendedOperationCompleted
            End If
            ' When userState is Nothing, cancellation by state is not available.
            Me.InvokeAsync("GetTrainingAttended", New Object() {trainingId}, Me.GetTrainingAttendedOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetTrainingAttendedOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetTrainingAttendedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled travel beside Results, so handlers should check them before
                ' reading the reply.
                RaiseEvent GetTrainingAttendedCompleted(Me, New GetTrainingAttendedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The date range is sent with the vendor id; no check is made that startDate precedes
        ''' endDate.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorProfile", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtension()>  _
        Public Function GetVendorProfile(ByVal vendorId As String, ByVal startDate As Date, ByVal endDate As Date) As String
            ' The Date values are serialized as xs:dateTime according to their Kind. For example,
            ' local, UTC and unspecified values with the same clock time produce different strings
            ' on the wire.
            Dim results() As Object = Me.Invoke("GetVendorProfile", New Object() {vendorId, startDate, endDate})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetVendorProfile(ByVal vendorId As String, ByVal startDate As Date, ByVal endDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The argument order vendorId, startDate, endDate must match the blocking call's
            ' signature.
            Return Me.BeginInvoke("GetVendorProfile", New Object() {vendorId, startDate, endDate}, callback, asyncState)
        End Function
        
        Public Function EndGetVendorProfile(ByVal asyncResult As System.IAsyncResult) As String
            ' Ends the call begun by BeginGetVendorProfile and unwraps its single string result.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetVendorProfileAsync(ByVal vendorId As String, ByVal startDate As Date, ByVal endDate As Date)
            Me.GetVendorProfileAsync(vendorId, startDate, endDate, Nothing)
        End Sub
        
        Public Overloads Sub GetVendorProfileAsync(ByVal vendorId As String, ByVal startDate As Date, ByVal endDate As Date, ByVal userState As Object)
            ' The delegate field is filled on the first Async call and reused by later ones.
            If (Me.GetVendorProfileOperationCompleted Is Nothing) Then
                Me.GetVendorProfileOperationCompleted = AddressOf Me.OnGetVendorProfileOperationCompleted
            End If
            ' The dates travel in the same positional order as in the blocking call.
            Me.InvokeAsync("GetVendorProfile", New Object() {vendorId, startDate, endDate}, Me.GetVendorProfileOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetVendorProfileOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetVendorProfileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised once per completed call, carrying the profile reply in the event args.
                RaiseEvent GetVendorProfileCompleted(Me, New GetVendorProfileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This operation takes no parameters, so the request body holds only the wrapper element.
        ''' </summary>
        <CompressionSoapExtension()>  _
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetAllVendors", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAllVendors() As String
            ' New Object(-1) {} declares an array with upper bound -1, which has no elements and
            ' matches the empty parameter list.
            Dim results() As Object = Me.Invoke("GetAllVendors", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetAllVendors(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The same empty argument array is passed, so only callback and asyncState come from
            ' the caller.
            Return Me.BeginInvoke("GetAllVendors", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetAllVendors(ByVal asyncResult As System.IAsyncResult) As String
            ' The call's outcome is available only here. A fault stored by the asynchronous call
            ' is rethrown.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetAllVendorsAsync()
            Me.GetAllVendorsAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetAllVendorsAsync(ByVal userState As Object)
            ' Created once and kept in the GetAllVendors field, apart from the similarly named
            ' report operation's field.
            If (Me.GetAllVendorsOperationCompleted Is Nothing) Then
                Me.GetAllVendorsOperationCompleted = AddressOf Me.OnGetAllVendorsOperationCompleted
            End If
            ' With no parameters, userState is the only way to tell concurrent GetAllVendors calls
            ' apart.
            Me.InvokeAsync("GetAllVendors", New Object(-1) {}, Me.GetAllVendorsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAllVendorsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAllVendorsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards Results and user state so the handler can match the reply to its
                ' request.
                RaiseEvent GetAllVendorsCompleted(Me, New GetAllVendorsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Like GetAllVendors, this operation sends no arguments, under its own Action URI.
        ''' </summary>
        <CompressionSoapExtension()>  _
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetAllVendorNames", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAllVendorNames() As String
            ' The empty array still has to be passed so the base class can build a request with no
            ' arguments.
            Dim results() As Object = Me.Invoke("GetAllVendorNames", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetAllVendorNames(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The request is empty, so every BeginGetAllVendorNames call is identical apart from
            ' callback and state.
            Return Me.BeginInvoke("GetAllVendorNames", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetAllVendorNames(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any stored fault, then returns element 0 as a string.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetAllVendorNamesAsync()
            Me.GetAllVendorNamesAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetAllVendorNamesAsync(ByVal userState As Object)
            ' Uses its own delegate field, so GetAllVendors and GetAllVendorNames completions
            ' never cross.
            If (Me.GetAllVendorNamesOperationCompleted Is Nothing) Then
                Me.GetAllVendorNamesOperationCompleted = AddressOf Me.OnGetAllVendorNamesOperationCompleted
            End If
            ' The outcome is reported through GetAllVendorNamesCompleted.
            Me.InvokeAsync("GetAllVendorNames", New Object(-1) {}, Me.GetAllVendorNamesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAllVendorNamesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAllVendorNamesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised only when a handler is attached, as the backing-field check above
                ' requires.
                RaiseEvent GetAllVendorNamesCompleted(Me, New GetAllVendorNamesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The underscore is part of the operation name and must appear the same way in every
        ''' Invoke string below.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetAllVendors_Report", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtension()>  _
        Public Function GetAllVendors_Report() As String
            ' Sends an empty argument array, as the other parameterless operations do.
            Dim results() As Object = Me.Invoke("GetAllVendors_Report", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetAllVendors_Report(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' "GetAllVendors_Report" must keep its underscore to resolve to the attributed method.
            Return Me.BeginInvoke("GetAllVendors_Report", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetAllVendors_Report(ByVal asyncResult As System.IAsyncResult) As String
            ' Unwraps the single string returned by the report operation.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetAllVendors_ReportAsync()
            Me.GetAllVendors_ReportAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetAllVendors_ReportAsync(ByVal userState As Object)
            ' Delegate field for the report operation, created once and reused.
            If (Me.GetAllVendors_ReportOperationCompleted Is Nothing) Then
                Me.GetAllVendors_ReportOperationCompleted = AddressOf Me.OnGetAllVendors_ReportOperationCompleted
            End If
            ' The operation name string here must match the blocking method's name exactly, or the
            ' base class cannot find its attributes.
            Me.InvokeAsync("GetAllVendors_Report", New Object(-1) {}, Me.GetAllVendors_ReportOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAllVendors_ReportOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAllVendors_ReportCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards Results so handlers can read the report string and the error state.
                RaiseEvent GetAllVendors_ReportCompleted(Me, New GetAllVendors_ReportCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes a date range and a free-form highRiskMethod string; the string is sent without any
        ''' check of its value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetTipReportListItems", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtension()>  _
        Public Function GetTipReportListItems(ByVal startDate As Date, ByVal endDate As Date, ByVal highRiskMethod As String) As String
            ' Argument order is startDate, endDate, highRiskMethod. The dates are serialized by
            ' Kind, as in GetVendorProfile.
            Dim results() As Object = Me.Invoke("GetTipReportListItems", New Object() {startDate, endDate, highRiskMethod})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetTipReportListItems(ByVal startDate As Date, ByVal endDate As Date, ByVal highRiskMethod As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The same three positional arguments, followed by the callback and asyncState.
            Return Me.BeginInvoke("GetTipReportListItems", New Object() {startDate, endDate, highRiskMethod}, callback, asyncState)
        End Function
        
        Public Function EndGetTipReportListItems(ByVal asyncResult As System.IAsyncResult) As String
            ' Any fault from the asynchronous call surfaces here, before the string is unwrapped.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetTipReportListItemsAsync(ByVal startDate As Date, ByVal endDate As Date, ByVal highRiskMethod As String)
            Me.GetTipReportListItemsAsync(startDate, endDate, highRiskMethod, Nothing)
        End Sub
        
        Public Overloads Sub GetTipReportListItemsAsync(ByVal startDate As Date, ByVal endDate As Date, ByVal highRiskMethod As String, ByVal userState As Object)
            ' Delegate field specific to this operation, filled on first use.
            If (Me.GetTipReportListItemsOperationCompleted Is Nothing) Then
                Me.GetTipReportListItemsOperationCompleted = AddressOf Me.OnGetTipReportListItemsOperationCompleted
            End If
            ' Completes through GetTipReportListItemsCompleted on the captured synchronization
            ' context.
            Me.InvokeAsync("GetTipReportListItems", New Object() {startDate, endDate, highRiskMethod}, Me.GetTipReportListItemsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetTipReportListItemsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetTipReportListItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the Results array, the error, the cancellation flag and the user state
                ' to handlers.
                RaiseEvent GetTipReportListItemsCompleted(Me, New GetTipReportListItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
