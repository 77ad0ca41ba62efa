' Client-side proxy members for a SOAP inventory web service, built on the framework's
' SoapHttpClientProtocol. The class declares a completion event for each of the service's many
' operations, which callers subscribe to when using the event-based asynchronous calls. For the
' GetProducts operation it offers three ways to call: a blocking call, a Begin/End pair, and an
' Async method that reports through a completion callback. All three send the same operation name
' with an empty argument list, and the reply's first result is cast to a String.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace InventoryServices
    
    Partial Public Class InventoryServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each event follows the event-based async pattern, so a caller attaches a handler before
        ''' starting the matching Async call and reads the result, error or cancellation from the
        ''' event arguments rather than from a return value.
        ''' </summary>
        Public Event SaveInventoryCompleted As SaveInventoryCompletedEventHandler
        
        Public Event GetSupplierCompleted As GetSupplierCompletedEventHandler
        
        Public Event SaveSupplierCompleted As SaveSupplierCompletedEventHandler
        
        Public Event GetProductItemsCompleted As GetProductItemsCompletedEventHandler
        
        Public Event GetOrderRequestsCompleted As GetOrderRequestsCompletedEventHandler
        
        Public Event GetOrderCompleted As GetOrderCompletedEventHandler
        
        Public Event GetOrderPackagingCompleted As GetOrderPackagingCompletedEventHandler
        
        Public Event SaveOrderItemCompleted As SaveOrderItemCompletedEventHandler
        
        Public Event SaveOrderRequestCompleted As SaveOrderRequestCompletedEventHandler
        
        Public Event DeleteOrderItemCompleted As DeleteOrderItemCompletedEventHandler
        
        Public Event GetPackagingConfigurationsCompleted As GetPackagingConfigurationsCompletedEventHandler
        
        Public Event DeleteOrderPackagingCompleted As DeleteOrderPackagingCompletedEventHandler
        
        Public Event SaveOrderPackagingCompleted As SaveOrderPackagingCompletedEventHandler
        
        Public Event GetSuppliersCompleted As GetSuppliersCompletedEventHandler
        
        Public Event GetBreastPumpPendingReceiptsListItemsCompleted As GetBreastPumpPendingReceiptsListItemsCompletedEventHandler
        
        Public Event DeleteProductCompleted As DeleteProductCompletedEventHandler
        
        Public Event DeleteSupplierCompleted As DeleteSupplierCompletedEventHandler
        
        Public Event DeleteOrderRequestCompleted As DeleteOrderRequestCompletedEventHandler
        
        Public Event GetMultipleUseBreastpumpDetailListItemsCompleted As GetMultipleUseBreastpumpDetailListItemsCompletedEventHandler
        
        Public Event GetInventoryLocationsCompleted As GetInventoryLocationsCompletedEventHandler
        
        Public Event GetInventoryLocationMachinesCompleted As GetInventoryLocationMachinesCompletedEventHandler
        
        Public Event GetInventoryLocationCompleted As GetInventoryLocationCompletedEventHandler
        
        Public Event GetInventoryConsignedCompleted As GetInventoryConsignedCompletedEventHandler
        
        Public Event GetInventoryConsignedForProductClinicCompleted As GetInventoryConsignedForProductClinicCompletedEventHandler
        
        Public Event GetInventoryIssuedForProductClinicCompleted As GetInventoryIssuedForProductClinicCompletedEventHandler
        
        Public Event ConsignBFInventoryCompleted As ConsignBFInventoryCompletedEventHandler
        
        Public Event ReturnToManufacturerCompleted As ReturnToManufacturerCompletedEventHandler
        
        Public Event MarkFullItemReceivedCompleted As MarkFullItemReceivedCompletedEventHandler
        
        Public Event GetBPInventoryReportListItemsCompleted As GetBPInventoryReportListItemsCompletedEventHandler
        
        Public Event GetInventoryCompleted As GetInventoryCompletedEventHandler
        
        Public Event SaveInventoryItemCompleted As SaveInventoryItemCompletedEventHandler
        
        Public Event GetInventoryItem1Completed As GetInventoryItem1CompletedEventHandler
        
        Public Event GetProductCompleted As GetProductCompletedEventHandler
        
        Public Event GetOrderFormInfoCompleted As GetOrderFormInfoCompletedEventHandler
        
        Public Event GetInventoryInfoCompleted As GetInventoryInfoCompletedEventHandler
        
        Public Event GetBFInventoryInfoCompleted As GetBFInventoryInfoCompletedEventHandler
        
        Public Event MarkItemReceivedCompleted As MarkItemReceivedCompletedEventHandler
        
        Public Event GetPriorQuantityReceivedCompleted As GetPriorQuantityReceivedCompletedEventHandler
        
        Public Event GetBFInventoryConsignedReportListItemsCompleted As GetBFInventoryConsignedReportListItemsCompletedEventHandler
        
        Public Event GetAllBFInventoryListItemsCompleted As GetAllBFInventoryListItemsCompletedEventHandler
        
        Public Event IsInventoryLocationAllocatedCompleted As IsInventoryLocationAllocatedCompletedEventHandler
        
        Public Event DeleteInventoryLocationCompleted As DeleteInventoryLocationCompletedEventHandler
        
        Public Event SaveInventoryLocationCompleted As SaveInventoryLocationCompletedEventHandler
        
        Public Event SaveInventoryLocationMachineCompleted As SaveInventoryLocationMachineCompletedEventHandler
        
        Public Event IsOrderPackageConfigurationExistsCompleted As IsOrderPackageConfigurationExistsCompletedEventHandler
        
        Public Event HasInventoryActivityCompleted As HasInventoryActivityCompletedEventHandler
        
        Public Event DeleteInventoryCompleted As DeleteInventoryCompletedEventHandler
        
        Public Event DeleteInventoryItemCompleted As DeleteInventoryItemCompletedEventHandler
        
        ''' <summary>
        ''' The SOAP action URI is sent with the request, and Literal plus Wrapped means the call
        ''' goes out as an element named after the operation in the request namespace. The reply is
        ''' read back from the response namespace. The compression attribute attaches that SOAP
        ''' extension to this method's message processing.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/InventoryServices/GetProducts", RequestNamespace:="http://localhost/Wic.Services/InventoryServices", ResponseNamespace:="http://localhost/Wic.Services/InventoryServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function GetProducts() As String
            ' The empty Object array (upper bound -1, so length 0) means the operation takes no
            ' parameters. Invoke blocks until the reply arrives and rethrows any SOAP fault as an
            ' exception.
            Dim results() As Object = Me.Invoke("GetProducts", New Object(-1) {})
            ' The return value sits at index 0 of the results array. CType turns a Nothing result
            ' into a Nothing String rather than failing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' BeginGetProducts starts the same request without blocking. The callback runs when it
        ''' finishes, and asyncState is handed back through the returned IAsyncResult.
        ''' </summary>
        Public Function BeginGetProducts(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetProducts", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Only an IAsyncResult from BeginGetProducts is valid here. EndInvoke waits if the call is
        ''' still running and rethrows any error it raised, so the result is unpacked exactly as in
        ''' the blocking call.
        ''' </summary>
        Public Function EndGetProducts(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passing Nothing as the state means the call cannot be told apart by its user state from
        ''' other calls made the same way.
        ''' </summary>
        Public Overloads Sub GetProductsAsync()
            Me.GetProductsAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' The userState comes back on the completion event's arguments and is the key used to
        ''' cancel this particular call with CancelAsync.
        ''' </summary>
        Public Overloads Sub GetProductsAsync(ByVal userState As Object)
            ' The completion delegate is created on first use and then reused by every later
            ' GetProductsAsync call, instead of being allocated again for each request.
            If (Me.GetProductsOperationCompleted Is Nothing) Then
                Me.GetProductsOperationCompleted = AddressOf Me.OnGetProductsOperationCompleted
            End If
            ' InvokeAsync returns immediately. When the reply arrives, it calls the stored
            ' delegate with the results, any error, and the userState, which in turn leads to the
            ' completion notification for callers.
            Me.InvokeAsync("GetProducts", New Object(-1) {}, Me.GetProductsOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
