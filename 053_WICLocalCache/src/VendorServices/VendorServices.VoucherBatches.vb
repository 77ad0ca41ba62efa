' Client proxy for a SOAP web service over HTTP, built on SoapHttpClientProtocol, which does the
' serialization, transport and response parsing. Each remote operation is exposed in three calling
' styles that all end in the same base-class call under the same operation name: a blocking call
' through Invoke, a Begin/End pair through BeginInvoke and EndInvoke, and an event-based call
' through InvokeAsync that later raises a Completed event. The event style caches one completion
' delegate per operation on the instance and reuses it on later calls. Arguments travel as an
' object array whose order must match the declared parameters of the blocking method.
Imports System.Web.Services.Protocols

Namespace VendorServices
Partial Public Class VendorServices
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

    ''' <summary>
    ''' Document/literal, wrapped: the parameters are written as child elements of one wrapper
    ''' element in the given request namespace, with no SOAP encoding type data, and the first
    ''' string is sent as the SOAPAction for this operation.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethod("http://Localhost/Wic.Services/VendorServices/SendInvitationToApplyOnline", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
     CompressionSoapExtensionAttribute()> _
    Public Function SendInvitationToApplyOnline(ByVal vendorid As String, ByVal tradename As String, ByVal vendoremailaddr As String, ByVal applicationid As Integer) As String
        ' Invoke finds the operation by this method name, so the string must match the name of the
        ' method carrying the SOAP attribute, and the array must follow its parameter order:
        ' vendorid, tradename, vendoremailaddr, applicationid. The call blocks until the reply
        ' arrives; a SOAP fault surfaces as SoapException and transport failures as WebException.
        Dim results() As Object = Me.Invoke("SendInvitationToApplyOnline", New Object() {vendorid, tradename, vendoremailaddr, applicationid})
        ' Slot 0 holds the deserialized return value; a null reply comes back as Nothing rather
        ' than failing.
        Return CType(results(0), String)
    End Function

    ''' <summary>
    ''' Begin half of the asynchronous pair: it returns at once, and the IAsyncResult it gives back
    ''' must later be handed to the matching End method to get the result.
    ''' </summary>
    Public Function BeginSendInvitationToApplyOnline(ByVal vendorid As String, ByVal tradename As String, ByVal vendoremailaddr As String, ByVal applicationid As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("SendInvitationToApplyOnline", New Object() {vendorid, tradename, vendoremailaddr, applicationid}, callback, asyncState)
    End Function

    Public Function EndSendInvitationToApplyOnline(ByVal asyncResult As System.IAsyncResult) As String
        ' EndInvoke waits if the call is still running and rethrows any fault or transport error
        ' here, not in the Begin call.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    ''' <summary>
    ''' Convenience overload that passes Nothing as userState, so the completion event carries no
    ''' caller token to tell several concurrent calls apart.
    ''' </summary>
    Public Overloads Sub SendInvitationToApplyOnlineAsync(ByVal vendorid As String, ByVal tradename As String, ByVal vendoremailaddr As String, ByVal applicationid As Integer)
        Me.SendInvitationToApplyOnlineAsync(vendorid, tradename, vendoremailaddr, applicationid, Nothing)
    End Sub

    Public Overloads Sub SendInvitationToApplyOnlineAsync(ByVal vendorid As String, ByVal tradename As String, ByVal vendoremailaddr As String, ByVal applicationid As Integer, ByVal userState As Object)
        ' The completion delegate is created on first use and kept on the instance, so later calls
        ' reuse the same delegate instead of building a new one each time.
        If (Me.SendInvitationToApplyOnlineOperationCompleted Is Nothing) Then
            Me.SendInvitationToApplyOnlineOperationCompleted = AddressOf Me.OnSendInvitationToApplyOnlineOperationCompleted
        End If
        ' Returns without waiting; when the reply, a fault or a cancellation arrives, the base
        ' class calls the cached delegate with an InvokeCompletedEventArgs, and userState travels
        ' back unchanged inside it.
        Me.InvokeAsync("SendInvitationToApplyOnline", New Object() {vendorid, tradename, vendoremailaddr, applicationid}, Me.SendInvitationToApplyOnlineOperationCompleted, userState)
    End Sub

    Private Sub OnSendInvitationToApplyOnlineOperationCompleted(ByVal arg As Object)
        ' The hidden event field is Nothing when no handler is attached; then the outcome,
        ' including any error, is dropped silently.
        If (Not (Me.SendInvitationToApplyOnlineCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Results, Error, Cancelled and UserState are copied into the operation's own
            ' event-args type, so handlers see the outcome of this specific call.
            RaiseEvent SendInvitationToApplyOnlineCompleted(Me, New SendInvitationToApplyOnlineCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Same two attributes as the other operations, only listed in a different order; attribute
    ''' order has no effect on behaviour.
    ''' </summary>
    <CompressionSoapExtensionAttribute(), _
     System.Web.Services.Protocols.SoapDocumentMethod("http://Localhost/Wic.Services/VendorServices/SaveOnlineApplicationResponses", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function SaveOnlineApplicationResponses(ByVal responses As String) As String
        ' The whole payload goes as a single string element, so any structure inside it is opaque
        ' to the SOAP layer and is neither checked nor escaped beyond normal XML text rules.
        Dim results() As Object = Me.Invoke("SaveOnlineApplicationResponses", New Object() {responses})
        Return CType(results(0), String)
    End Function

    Public Function BeginSaveOnlineApplicationResponses(ByVal responses As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Uses the same operation name and argument layout as the blocking call, so the two must
        ' change together.
        Return Me.BeginInvoke("SaveOnlineApplicationResponses", New Object() {responses}, callback, asyncState)
    End Function

    Public Function EndSaveOnlineApplicationResponses(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    Public Overloads Sub SaveOnlineApplicationResponsesAsync(ByVal responses As String)
        ' Forwards with Nothing as userState; see the two-argument overload for the completion
        ' flow.
        Me.SaveOnlineApplicationResponsesAsync(responses, Nothing)
    End Sub

    Public Overloads Sub SaveOnlineApplicationResponsesAsync(ByVal responses As String, ByVal userState As Object)
        ' Same lazy, once-per-instance delegate caching as every other event-based operation here.
        If (Me.SaveOnlineApplicationResponsesOperationCompleted Is Nothing) Then
            Me.SaveOnlineApplicationResponsesOperationCompleted = AddressOf Me.OnSaveOnlineApplicationResponsesOperationCompleted
        End If
        Me.InvokeAsync("SaveOnlineApplicationResponses", New Object() {responses}, Me.SaveOnlineApplicationResponsesOperationCompleted, userState)
    End Sub

    Private Sub OnSaveOnlineApplicationResponsesOperationCompleted(ByVal arg As Object)
        ' Without a subscriber the completion, including any error, goes unnoticed.
        If (Not (Me.SaveOnlineApplicationResponsesCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent SaveOnlineApplicationResponsesCompleted(Me, New SaveOnlineApplicationResponsesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    <System.Web.Services.Protocols.SoapDocumentMethod("http://Localhost/Wic.Services/VendorServices/GetVendorSanctionPointsListItems", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
     CompressionSoapExtensionAttribute()> _
    Public Function GetVendorSanctionPointsListItems() As Object
        ' New Object(-1) {} is an empty array with upper bound -1, which is how an operation with
        ' no parameters is invoked; passing Nothing instead of an empty array is not the same
        ' thing.
        Dim results() As Object = Me.Invoke("GetVendorSanctionPointsListItems", New Object(-1) {})
        ' Unlike the string operations, the return value is handed back as Object with no
        ' conversion, so the caller must cast to whatever type the reply deserializes into.
        Return results(0)
    End Function

    Public Function BeginGetVendorSanctionPointsListItems(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Empty argument array here too, matching the parameterless blocking call.
        Return Me.BeginInvoke("GetVendorSanctionPointsListItems", New Object(-1) {}, callback, asyncState)
    End Function

    Public Function EndGetVendorSanctionPointsListItems(ByVal asyncResult As System.IAsyncResult) As Object
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' Returned uncast, as in the blocking version.
        Return results(0)
    End Function

    Public Overloads Sub GetVendorSanctionPointsListItemsAsync()
        Me.GetVendorSanctionPointsListItemsAsync(Nothing)
    End Sub

    ''' <summary>
    ''' Only userState is passed in, since the operation has no parameters.
    ''' </summary>
    Public Overloads Sub GetVendorSanctionPointsListItemsAsync(ByVal userState As Object)
        If (Me.GetVendorSanctionPointsListItemsOperationCompleted Is Nothing) Then
            Me.GetVendorSanctionPointsListItemsOperationCompleted = AddressOf Me.OnGetVendorSanctionPointsListItemsOperationCompleted
        End If
        ' Completion arrives through OnGetVendorSanctionPointsListItemsOperationCompleted, whose
        ' event args carry the same uncast result.
        Me.InvokeAsync("GetVendorSanctionPointsListItems", New Object(-1) {}, Me.GetVendorSanctionPointsListItemsOperationCompleted, userState)
    End Sub

    Private Sub OnGetVendorSanctionPointsListItemsOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetVendorSanctionPointsListItemsCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetVendorSanctionPointsListItemsCompleted(Me, New GetVendorSanctionPointsListItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    <CompressionSoapExtensionAttribute(), _
     System.Web.Services.Protocols.SoapDocumentMethod("http://Localhost/Wic.Services/VendorServices/GetVoucherBatch", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function GetVoucherBatch(ByVal VoucherBatchId As Integer) As String
        ' The integer id is serialized as an int element; the reply string is passed through as
        ' the caller's result.
        Dim results() As Object = Me.Invoke("GetVoucherBatch", New Object() {VoucherBatchId})
        Return CType(results(0), String)
    End Function

    Public Function BeginGetVoucherBatch(ByVal VoucherBatchId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' The same id must appear in the same array position as in the blocking call.
        Return Me.BeginInvoke("GetVoucherBatch", New Object() {VoucherBatchId}, callback, asyncState)
    End Function

    Public Function EndGetVoucherBatch(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' Rethrows any server fault recorded for the call started by BeginGetVoucherBatch.
        Return CType(results(0), String)
    End Function

    Public Overloads Sub GetVoucherBatchAsync(ByVal VoucherBatchId As Integer)
        Me.GetVoucherBatchAsync(VoucherBatchId, Nothing)
    End Sub

    Public Overloads Sub GetVoucherBatchAsync(ByVal VoucherBatchId As Integer, ByVal userState As Object)
        ' Delegate is created once per instance and shared by every later GetVoucherBatchAsync
        ' call.
        If (Me.GetVoucherBatchOperationCompleted Is Nothing) Then
            Me.GetVoucherBatchOperationCompleted = AddressOf Me.OnGetVoucherBatchOperationCompleted
        End If
        Me.InvokeAsync("GetVoucherBatch", New Object() {VoucherBatchId}, Me.GetVoucherBatchOperationCompleted, userState)
    End Sub

    Private Sub OnGetVoucherBatchOperationCompleted(ByVal arg As Object)
        ' Without a subscriber the fetched batch is discarded.
        If (Not (Me.GetVoucherBatchCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetVoucherBatchCompleted(Me, New GetVoucherBatchCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    <CompressionSoapExtensionAttribute(), _
     System.Web.Services.Protocols.SoapDocumentMethod("http://Localhost/Wic.Services/VendorServices/SaveVoucherBatch", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function SaveVoucherBatch(ByVal voucherBatchXml As String) As String
        ' The batch travels as one string parameter, and whatever string the service sends back is
        ' returned as is.
        Dim results() As Object = Me.Invoke("SaveVoucherBatch", New Object() {voucherBatchXml})
        Return CType(results(0), String)
    End Function

    Public Function BeginSaveVoucherBatch(ByVal voucherBatchXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' The Begin and End pair must be used on the same proxy instance, because EndInvoke
        ' expects the IAsyncResult this instance's BeginInvoke produced.
        Return Me.BeginInvoke("SaveVoucherBatch", New Object() {voucherBatchXml}, callback, asyncState)
    End Function

    Public Function EndSaveVoucherBatch(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    Public Overloads Sub SaveVoucherBatchAsync(ByVal voucherBatchXml As String)
        Me.SaveVoucherBatchAsync(voucherBatchXml, Nothing)
    End Sub

    Public Overloads Sub SaveVoucherBatchAsync(ByVal voucherBatchXml As String, ByVal userState As Object)
        ' Same lazy delegate caching as the other Save operations.
        If (Me.SaveVoucherBatchOperationCompleted Is Nothing) Then
            Me.SaveVoucherBatchOperationCompleted = AddressOf Me.OnSaveVoucherBatchOperationCompleted
        End If
        Me.InvokeAsync("SaveVoucherBatch", New Object() {voucherBatchXml}, Me.SaveVoucherBatchOperationCompleted, userState)
    End Sub

    Private Sub OnSaveVoucherBatchOperationCompleted(ByVal arg As Object)
        ' Nothing subscribed means the save result, or its error, goes unseen.
        If (Not (Me.SaveVoucherBatchCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent SaveVoucherBatchCompleted(Me, New SaveVoucherBatchCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    <System.Web.Services.Protocols.SoapDocumentMethod("http://Localhost/Wic.Services/VendorServices/GetVoucherReconciliation", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
     CompressionSoapExtensionAttribute()> _
    Public Function GetVoucherReconciliation(ByVal VoucherReconciliationID As Integer) As String
        ' The reconciliation id is the only argument, and slot 0 of the reply is converted to
        ' String.
        Dim results() As Object = Me.Invoke("GetVoucherReconciliation", New Object() {VoucherReconciliationID})
        Return CType(results(0), String)
    End Function

    Public Function BeginGetVoucherReconciliation(ByVal VoucherReconciliationID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Argument array mirrors the blocking call.
        Return Me.BeginInvoke("GetVoucherReconciliation", New Object() {VoucherReconciliationID}, callback, asyncState)
    End Function

    Public Function EndGetVoucherReconciliation(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    Public Overloads Sub GetVoucherReconciliationAsync(ByVal VoucherReconciliationID As Integer)
        Me.GetVoucherReconciliationAsync(VoucherReconciliationID, Nothing)
    End Sub

    Public Overloads Sub GetVoucherReconciliationAsync(ByVal VoucherReconciliationID As Integer, ByVal userState As Object)
        ' The cached delegate is reused across calls on this instance.
        If (Me.GetVoucherReconciliationOperationCompleted Is Nothing) Then
            Me.GetVoucherReconciliationOperationCompleted = AddressOf Me.OnGetVoucherReconciliationOperationCompleted
        End If
        Me.InvokeAsync("GetVoucherReconciliation", New Object() {VoucherReconciliationID}, Me.GetVoucherReconciliationOperationCompleted, userState)
    End Sub

    Private Sub OnGetVoucherReconciliationOperationCompleted(ByVal arg As Object)
        ' Handlers receive Results wrapped in GetVoucherReconciliationCompletedEventArgs along
        ' with error and cancel state.
        If (Not (Me.GetVoucherReconciliationCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetVoucherReconciliationCompleted(Me, New GetVoucherReconciliationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    <CompressionSoapExtensionAttribute(), _
     System.Web.Services.Protocols.SoapDocumentMethod("http://Localhost/Wic.Services/VendorServices/DeleteVoucherFromBatch", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Sub DeleteVoucherFromBatch(ByVal VoucherBatchID As Integer, ByVal VoucherReconciliationID As Integer)
        ' The Invoke result array is ignored because the operation returns nothing. The call is
        ' still request and response, since the attribute does not set OneWay, so it blocks and a
        ' server fault still raises an exception. Argument order is batch id, then reconciliation
        ' id.
        Me.Invoke("DeleteVoucherFromBatch", New Object() {VoucherBatchID, VoucherReconciliationID})
    End Sub

    Public Function BeginDeleteVoucherFromBatch(ByVal VoucherBatchID As Integer, ByVal VoucherReconciliationID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Both ids must be in the same order as in the blocking call, or the service receives them
        ' swapped.
        Return Me.BeginInvoke("DeleteVoucherFromBatch", New Object() {VoucherBatchID, VoucherReconciliationID}, callback, asyncState)
    End Function

    Public Sub EndDeleteVoucherFromBatch(ByVal asyncResult As System.IAsyncResult)
        ' EndInvoke is called only to wait for completion and surface any fault; there is no value
        ' to return.
        Me.EndInvoke(asyncResult)
    End Sub

    Public Overloads Sub DeleteVoucherFromBatchAsync(ByVal VoucherBatchID As Integer, ByVal VoucherReconciliationID As Integer)
        Me.DeleteVoucherFromBatchAsync(VoucherBatchID, VoucherReconciliationID, Nothing)
    End Sub

    Public Overloads Sub DeleteVoucherFromBatchAsync(ByVal VoucherBatchID As Integer, ByVal VoucherReconciliationID As Integer, ByVal userState As Object)
        If (Me.DeleteVoucherFromBatchOperationCompleted Is Nothing) Then
            Me.DeleteVoucherFromBatchOperationCompleted = AddressOf Me.OnDeleteVoucherFromBatchOperationCompleted
        End If
        ' Completion flows through OnDeleteVoucherFromBatchOperationCompleted like the other
        ' event-based calls.
        Me.InvokeAsync("DeleteVoucherFromBatch", New Object() {VoucherBatchID, VoucherReconciliationID}, Me.DeleteVoucherFromBatchOperationCompleted, userState)
    End Sub

    Private Sub OnDeleteVoucherFromBatchOperationCompleted(ByVal arg As Object)
        If (Not (Me.DeleteVoucherFromBatchCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The plain AsyncCompletedEventArgs is used because there is no return value, so
            ' handlers get only Error, Cancelled and UserState.
            RaiseEvent DeleteVoucherFromBatchCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    <CompressionSoapExtensionAttribute(), _
     System.Web.Services.Protocols.SoapDocumentMethod("http://Localhost/Wic.Services/VendorServices/CloseVoucherBatch", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Sub CloseVoucherBatch(ByVal VoucherBatchID As Integer)
        ' Returns nothing but still waits for the server's reply, so a fault raised while closing
        ' the batch reaches the caller as an exception.
        Me.Invoke("CloseVoucherBatch", New Object() {VoucherBatchID})
    End Sub

    Public Function BeginCloseVoucherBatch(ByVal VoucherBatchID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("CloseVoucherBatch", New Object() {VoucherBatchID}, callback, asyncState)
    End Function

    Public Sub EndCloseVoucherBatch(ByVal asyncResult As System.IAsyncResult)
        ' Waits for completion and rethrows any fault from the close call.
        Me.EndInvoke(asyncResult)
    End Sub

    Public Overloads Sub CloseVoucherBatchAsync(ByVal VoucherBatchID As Integer)
        Me.CloseVoucherBatchAsync(VoucherBatchID, Nothing)
    End Sub

    Public Overloads Sub CloseVoucherBatchAsync(ByVal VoucherBatchID As Integer, ByVal userState As Object)
        If (Me.CloseVoucherBatchOperationCompleted Is Nothing) Then
            ' Same once-per-instance delegate caching pattern.
            Me.CloseVoucherBatchOperationCompleted = AddressOf Me.OnCloseVoucherBatchOperationCompleted
        End If
        Me.InvokeAsync("CloseVoucherBatch", New Object() {VoucherBatchID}, Me.CloseVoucherBatchOperationCompleted, userState)
    End Sub

    Private Sub OnCloseVoucherBatchOperationCompleted(ByVal arg As Object)
        If (Not (Me.CloseVoucherBatchCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' No result to carry, so only error, cancel and user state reach the handlers.
            RaiseEvent CloseVoucherBatchCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    <CompressionSoapExtensionAttribute(), _
     System.Web.Services.Protocols.SoapDocumentMethod("http://Localhost/Wic.Services/VendorServices/PostVoucherBatch", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Sub PostVoucherBatch(ByVal VoucherBatchID As Integer)
        ' Returns nothing but still blocks until the server's reply, and faults are raised here as
        ' exceptions.
        Me.Invoke("PostVoucherBatch", New Object() {VoucherBatchID})
    End Sub

    Public Function BeginPostVoucherBatch(ByVal VoucherBatchID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("PostVoucherBatch", New Object() {VoucherBatchID}, callback, asyncState)
    End Function

    Public Sub EndPostVoucherBatch(ByVal asyncResult As System.IAsyncResult)
        ' Called only for completion and error propagation.
        Me.EndInvoke(asyncResult)
    End Sub

    Public Overloads Sub PostVoucherBatchAsync(ByVal VoucherBatchID As Integer)
        Me.PostVoucherBatchAsync(VoucherBatchID, Nothing)
    End Sub

    Public Overloads Sub PostVoucherBatchAsync(ByVal VoucherBatchID As Integer, ByVal userState As Object)
        If (Me.PostVoucherBatchOperationCompleted Is Nothing) Then
            ' Delegate is cached after the first PostVoucherBatchAsync call.
            Me.PostVoucherBatchOperationCompleted = AddressOf Me.OnPostVoucherBatchOperationCompleted
        End If
        Me.InvokeAsync("PostVoucherBatch", New Object() {VoucherBatchID}, Me.PostVoucherBatchOperationCompleted, userState)
    End Sub

    Private Sub OnPostVoucherBatchOperationCompleted(ByVal arg As Object)
        If (Not (Me.PostVoucherBatchCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Handlers learn success or failure only from Error and Cancelled, since there is no
            ' return value.
            RaiseEvent PostVoucherBatchCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    <System.Web.Services.Protocols.SoapDocumentMethod("http://Localhost/Wic.Services/VendorServices/GetVendorBillingStatementData", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
     CompressionSoapExtensionAttribute()> _
    Public Function GetVendorBillingStatementData(ByVal VendorId As String, ByVal VoucherBatchId As String) As String
        ' Order is VendorId, then VoucherBatchId, matching the parameter list the server expects.
        Dim results() As Object = Me.Invoke("GetVendorBillingStatementData", New Object() {VendorId, VoucherBatchId})
        Return CType(results(0), String)
    End Function

    Public Function BeginGetVendorBillingStatementData(ByVal VendorId As String, ByVal VoucherBatchId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetVendorBillingStatementData", New Object() {VendorId, VoucherBatchId}, callback, asyncState)
    End Function

    Public Function EndGetVendorBillingStatementData(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    Public Overloads Sub GetVendorBillingStatementDataAsync(ByVal VendorId As String, ByVal VoucherBatchId As String)
        Me.GetVendorBillingStatementDataAsync(VendorId, VoucherBatchId, Nothing)
    End Sub

    Public Overloads Sub GetVendorBillingStatementDataAsync(ByVal VendorId As String, ByVal VoucherBatchId As String, ByVal userState As Object)
        ' Delegate is created lazily and kept for reuse.
        If (Me.GetVendorBillingStatementDataOperationCompleted Is Nothing) Then
            Me.GetVendorBillingStatementDataOperationCompleted = AddressOf Me.OnGetVendorBillingStatementDataOperationCompleted
        End If
        Me.InvokeAsync("GetVendorBillingStatementData", New Object() {VendorId, VoucherBatchId}, Me.GetVendorBillingStatementDataOperationCompleted, userState)
    End Sub

    Private Sub OnGetVendorBillingStatementDataOperationCompleted(ByVal arg As Object)
        ' Without a subscriber the statement data is dropped.
        If (Not (Me.GetVendorBillingStatementDataCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetVendorBillingStatementDataCompleted(Me, New GetVendorBillingStatementDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    <System.Web.Services.Protocols.SoapDocumentMethod("http://Localhost/Wic.Services/VendorServices/SaveVoucherDetails", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
     CompressionSoapExtensionAttribute()> _
    Public Function SaveVoucherDetails(ByVal voucherReconciliationXml As String, ByVal voucherDetailItemsXml As String, ByVal voucherReconciliationRejectionsXml As String) As String
        ' The three XML strings go as separate elements in this fixed order: reconciliation,
        ' detail items, rejections; swapping two arguments of the same type compiles cleanly but
        ' sends the wrong content in each element.
        Dim results() As Object = Me.Invoke("SaveVoucherDetails", New Object() {voucherReconciliationXml, voucherDetailItemsXml, voucherReconciliationRejectionsXml})
        Return CType(results(0), String)
    End Function

    Public Function BeginSaveVoucherDetails(ByVal voucherReconciliationXml As String, ByVal voucherDetailItemsXml As String, ByVal voucherReconciliationRejectionsXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Keeps the same three-argument order as the blocking call.
        Return Me.BeginInvoke("SaveVoucherDetails", New Object() {voucherReconciliationXml, voucherDetailItemsXml, voucherReconciliationRejectionsXml}, callback, asyncState)
    End Function

    Public Function EndSaveVoucherDetails(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' Converts slot 0 of the reply to String, as the blocking version does.
        Return CType(results(0), String)
    End Function

    Public Overloads Sub SaveVoucherDetailsAsync(ByVal voucherReconciliationXml As String, ByVal voucherDetailItemsXml As String, ByVal voucherReconciliationRejectionsXml As String)
        ' Forwards to the overload that takes userState, passing Nothing, so this completion
        ' cannot be matched to a caller token.
        Me.SaveVoucherDetailsAsync(voucherReconciliationXml, voucherDetailItemsXml, voucherReconciliationRejectionsXml, Nothing)
    End Sub
End Class
End Namespace
