' Exposes remote inventory operations as client-side SOAP calls, each reachable in up to three
' ways: a blocking call that returns the reply's first result, a Begin/End pair built on
' IAsyncResult, and an event-based Async call that reports through a Completed event. Each
' operation hands the inherited SoapHttpClientProtocol an operation name and an object array of
' arguments in parameter order, and the base class returns the reply values as an object array. On
' the event-based path, a callback delegate is stored in a field the first time it is needed and
' then reused. That callback wraps the base class's completion data in an operation-specific
' event-args object before raising the event.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace InventoryServices
    
    Partial Public Class InventoryServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Event SaveSupplierCompleted As SaveSupplierCompletedEventHandler
        
        '''<remarks/>
        Public Event GetProductItemsCompleted As GetProductItemsCompletedEventHandler
        
        '''<remarks/>
        Public Event GetOrderRequestsCompleted As GetOrderRequestsCompletedEventHandler
        
        '''<remarks/>
        Public Event GetOrderCompleted As GetOrderCompletedEventHandler
        
        '''<remarks/>
        Public Event GetOrderPackagingCompleted As GetOrderPackagingCompletedEventHandler
        
        '''<remarks/>
        Public Event SaveOrderItemCompleted As SaveOrderItemCompletedEventHandler
        
        '''<remarks/>
        Public Event SaveOrderRequestCompleted As SaveOrderRequestCompletedEventHandler
        
        '''<remarks/>
        Public Event DeleteOrderItemCompleted As DeleteOrderItemCompletedEventHandler
        
        '''<remarks/>
        Public Event GetPackagingConfigurationsCompleted As GetPackagingConfigurationsCompletedEventHandler
        
        '''<remarks/>
        Public Event DeleteOrderPackagingCompleted As DeleteOrderPackagingCompletedEventHandler
        
        '''<remarks/>
        Public Event SaveOrderPackagingCompleted As SaveOrderPackagingCompletedEventHandler
        
        '''<remarks/>
        Public Event GetSuppliersCompleted As GetSuppliersCompletedEventHandler
        
        '''<remarks/>
        Public Event GetBreastPumpPendingReceiptsListItemsCompleted As GetBreastPumpPendingReceiptsListItemsCompletedEventHandler
        
        '''<remarks/>
        Public Event DeleteProductCompleted As DeleteProductCompletedEventHandler
        
        '''<remarks/>
        Public Event DeleteSupplierCompleted As DeleteSupplierCompletedEventHandler
        
        '''<remarks/>
        Public Event DeleteOrderRequestCompleted As DeleteOrderRequestCompletedEventHandler
        
        '''<remarks/>
        Public Event GetMultipleUseBreastpumpDetailListItemsCompleted As GetMultipleUseBreastpumpDetailListItemsCompletedEventHandler
        
        '''<remarks/>
        Public Event GetInventoryLocationsCompleted As GetInventoryLocationsCompletedEventHandler
        
        '''<remarks/>
        Public Event ConsignBFInventoryCompleted As ConsignBFInventoryCompletedEventHandler
        
        '''<remarks/>
        Public Event ReturnToManufacturerCompleted As ReturnToManufacturerCompletedEventHandler
        
        '''<remarks/>
        Public Event MarkFullItemReceivedCompleted As MarkFullItemReceivedCompletedEventHandler
        
        '''<remarks/>
        Public Event GetBPInventoryReportListItemsCompleted As GetBPInventoryReportListItemsCompletedEventHandler
        
        '''<remarks/>
        Public Event GetInventoryCompleted As GetInventoryCompletedEventHandler
        
        '''<remarks/>
        Public Event SaveInventoryItemCompleted As SaveInventoryItemCompletedEventHandler
        
        '''<remarks/>
        Public Event GetInventoryItem1Completed As GetInventoryItem1CompletedEventHandler
        
        '''<remarks/>
        Public Event GetProductCompleted As GetProductCompletedEventHandler
        
        '''<remarks/>
        Public Event GetOrderFormInfoCompleted As GetOrderFormInfoCompletedEventHandler
        
        '''<remarks/>
        Public Event GetInventoryInfoCompleted As GetInventoryInfoCompletedEventHandler
        
        '''<remarks/>
        Public Event GetBFInventoryInfoCompleted As GetBFInventoryInfoCompletedEventHandler
        
        '''<remarks/>
        Public Event MarkItemReceivedCompleted As MarkItemReceivedCompletedEventHandler
        
        '''<remarks/>
        Public Event GetPriorQuantityReceivedCompleted As GetPriorQuantityReceivedCompletedEventHandler
        
        '''<remarks/>
        Public Event GetBFInventoryConsignedReportListItemsCompleted As GetBFInventoryConsignedReportListItemsCompletedEventHandler
        
        '''<remarks/>
        Public Event GetAllBFInventoryListItemsCompleted As GetAllBFInventoryListItemsCompletedEventHandler
        
        '''<remarks/>
        Public Event IsInventoryLocationAllocatedCompleted As IsInventoryLocationAllocatedCompletedEventHandler
        
        '''<remarks/>
        Public Event DeleteInventoryLocationCompleted As DeleteInventoryLocationCompletedEventHandler
        
        '''<remarks/>
        Public Event SaveInventoryLocationCompleted As SaveInventoryLocationCompletedEventHandler
        
        '''<remarks/>
        Public Event IsOrderPackageConfigurationExistsCompleted As IsOrderPackageConfigurationExistsCompletedEventHandler
        
        '''<remarks/>
        Public Event HasInventoryActivityCompleted As HasInventoryActivityCompletedEventHandler
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/GetProducts", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Function GetProducts() As String
            ' New Object(-1) {} has an upper bound of -1, so it is a zero-length argument array,
            ' matching an operation that takes no parameters.
            Dim results() As Object = Me.Invoke("GetProducts", New Object(-1) {})
            ' The operation's return value is at index 0 of the results array, and CType converts
            ' it to String; a Nothing reply stays Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Function BeginGetProducts(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Returns at once without waiting for the reply. The returned IAsyncResult must later
            ' be passed to EndGetProducts to collect the answer, and callback runs when the
            ' request finishes.
            Return Me.BeginInvoke("GetProducts", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Function EndGetProducts(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits if the call started by BeginGetProducts has not finished yet. Any
            ' failure from the request surfaces here, not at Begin time.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Overloads Sub GetProductsAsync()
            ' With Nothing as userState, handlers of the completion event cannot use the state to
            ' tell overlapping calls apart.
            Me.GetProductsAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Overloads Sub GetProductsAsync(ByVal userState As Object)
            ' The delegate is created once and kept in the field, so repeated Async calls reuse
            ' the same callback instead of building a new one each time.
            If (Me.GetProductsOperationCompleted Is Nothing) Then
                Me.GetProductsOperationCompleted = AddressOf Me.OnGetProductsOperationCompleted
            End If
            ' InvokeAsync returns immediately. Later, the base class calls the stored callback
            ' with an InvokeCompletedEventArgs that carries the results, the error, the
            ' cancellation flag and this userState.
            Me.InvokeAsync("GetProducts", New Object(-1) {}, Me.GetProductsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when an asynchronous GetProducts request ends and turns the generic completion data
        ''' into GetProducts-specific event arguments.
        ''' </summary>
        Private Sub OnGetProductsOperationCompleted(ByVal arg As Object)
            ' GetProductsCompletedEvent is the delegate behind the GetProductsCompleted event.
            ' When no handler is attached, no args object is built and the reply is dropped
            ' without notice.
            If (Not (Me.GetProductsCompletedEvent) Is Nothing) Then
                ' The cast relies on the argument coming from InvokeAsync, which always supplies
                ' an InvokeCompletedEventArgs.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed on unchanged. A failed or
                ' cancelled call still raises the event, so handlers must check Error and
                ' Cancelled before reading the result.
                RaiseEvent GetProductsCompleted(Me, New GetProductsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/GetProductsAtClinic", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Function GetProductsAtClinic(ByVal locationId As String) As String
            ' locationId is the only request parameter, so it is the single element of the
            ' argument array.
            Dim results() As Object = Me.Invoke("GetProductsAtClinic", New Object() {locationId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Function BeginGetProductsAtClinic(ByVal locationId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The argument array must be built the same way as in the blocking call, so both paths
            ' send an identical request.
            Return Me.BeginInvoke("GetProductsAtClinic", New Object() {locationId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Function EndGetProductsAtClinic(ByVal asyncResult As System.IAsyncResult) As String
            ' Pairs only with an IAsyncResult from BeginGetProductsAtClinic; the result is read
            ' from index 0, as in the blocking call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Overloads Sub GetProductsAtClinicAsync(ByVal locationId As String)
            ' Starts the call with no caller state, so the completion event's UserState will be
            ' Nothing.
            Me.GetProductsAtClinicAsync(locationId, Nothing)
        End Sub
        
        '''<remarks/>
        Overloads Sub GetProductsAtClinicAsync(ByVal locationId As String, ByVal userState As Object)
            ' This delegate is stored in its own field, separate from the GetProducts one, so each
            ' operation's completions reach their own handler.
            If (Me.GetProductsAtClinicOperationCompleted Is Nothing) Then
                Me.GetProductsAtClinicOperationCompleted = AddressOf Me.OnGetProductsAtClinicOperationCompleted
            End If
            ' The same locationId array goes to InvokeAsync, and userState rides along untouched
            ' until the completion event hands it back.
            Me.InvokeAsync("GetProductsAtClinic", New Object() {locationId}, Me.GetProductsAtClinicOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetProductsAtClinicOperationCompleted(ByVal arg As Object)
            ' Skips building the event args when nothing has subscribed to
            ' GetProductsAtClinicCompleted.
            If (Not (Me.GetProductsAtClinicCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The arguments are repackaged in GetProductsAtClinicCompletedEventArgs so
                ' handlers get this operation's own args type.
                RaiseEvent GetProductsAtClinicCompleted(Me, New GetProductsAtClinicCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/GetInventoryForProduct", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Function GetInventoryForProduct(ByVal productId As Integer) As String
            ' The Integer productId is boxed into the Object array; the base class serializes it
            ' back to an integer in the request.
            Dim results() As Object = Me.Invoke("GetInventoryForProduct", New Object() {productId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Function BeginGetInventoryForProduct(ByVal productId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin/End form of the same request; the caller owns the returned IAsyncResult and
            ' must hand it to EndGetInventoryForProduct.
            Return Me.BeginInvoke("GetInventoryForProduct", New Object() {productId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Function EndGetInventoryForProduct(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the reply for this IAsyncResult has arrived, then reads it from the
            ' results array.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The reply is converted to String in the same way as in the blocking call.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Overloads Sub GetInventoryForProductAsync(ByVal productId As Integer)
            ' Passes Nothing as userState, so completion handlers receive no caller state for this
            ' call.
            Me.GetInventoryForProductAsync(productId, Nothing)
        End Sub
        
    End Class
    
End Namespace
