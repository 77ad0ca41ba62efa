' Acts as a SOAP-over-HTTP client for an inventory web service, inheriting request handling from
' SoapHttpClientProtocol and pointing at a fixed default endpoint set in the constructor. The
' constructor, the shadowed Url property and the shadowed UseDefaultCredentials property share one
' private flag. The flag records whether the current default-credentials setting was chosen by a
' caller or applied automatically for a local-file-system endpoint. Moving away from such an
' endpoint then drops only credentials that were applied automatically. The class also declares
' SendOrPostCallback fields named after service operations and public Completed events for many of
' those operations, for use with asynchronous calls. With Option Strict Off, late binding and
' implicit narrowing conversions compile in this file.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization
Imports Wic.Breastfeeding
Imports Wic.Common
Imports Wic.Inventory

Namespace InventoryServices
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="InventoryServicesSoap", [Namespace]:="http://localhost/Wic.Services/InventoryServices")>  _
    Partial Public Class InventoryServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Holds a SendOrPostCallback delegate for completing an asynchronous GetProducts call.
        ''' Like every field in this run, it is Nothing until something assigns it, and each field
        ''' is paired by name with one operation.
        ''' </summary>
        Private GetProductsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetProductsAtClinicOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetInventoryForProductOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetInventoryItemOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetIssuanceHistoryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveSignatureOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveIssuancesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ReturnItemOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetInventoryLocationClinicItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetConsignedBreastpumpItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Kept separate from GetConsignedBreastpumpItemsOperationCompleted, so this suffixed
        ''' operation name has its own callback slot and cannot overwrite the unsuffixed one.
        ''' </summary>
        Private GetConsignedBreastpumpItems1OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' A second suffixed variant with its own slot, distinct from the unsuffixed and the "1"
        ''' fields above.
        ''' </summary>
        Private GetConsignedBreastpumpItems2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveLoanBreastpumpLocationOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RetireInventoryItemOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveInventoryReplacementOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DoesInventoryItemExistsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetManufacturersOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetBrandsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetBrandTypesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveManufacturerOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveBrandOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveBrandTypeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteManufacturerOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteBrandOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteBrandTypeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveProductOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetBFInventoryListOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveInventoryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetSupplierOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveSupplierOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetProductItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetOrderRequestsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetOrderOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetOrderPackagingOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveOrderItemOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveOrderRequestOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteOrderItemOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetPackagingConfigurationsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteOrderPackagingOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveOrderPackagingOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetSuppliersOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetBreastPumpPendingReceiptsListItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteProductOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteSupplierOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteOrderRequestOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetMultipleUseBreastpumpDetailListItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetInventoryLocationsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetInventoryLocationMachinesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetInventoryLocationOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetInventoryConsignedOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetInventoryConsignedForProductClinicOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetInventoryIssuedForProductClinicOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ConsignBFInventoryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ReturnToManufacturerOperationCompleted As System.Threading.SendOrPostCallback
        
        Private MarkFullItemReceivedOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetBPInventoryReportListItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetInventoryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveInventoryItemOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetInventoryItem1OperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetProductOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetOrderFormInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetInventoryInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetBFInventoryInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private MarkItemReceivedOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetPriorQuantityReceivedOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetBFInventoryConsignedReportListItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAllBFInventoryListItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private IsInventoryLocationAllocatedOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteInventoryLocationOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveInventoryLocationOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveInventoryLocationMachineOperationCompleted As System.Threading.SendOrPostCallback
        
        Private IsOrderPackageConfigurationExistsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private HasInventoryActivityOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteInventoryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteInventoryItemOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False only when the constructor enabled default credentials on its own for a
        ''' local-file-system URL. Any assignment through the UseDefaultCredentials property below,
        ''' or a non-local URL at construction, makes it True. The Url setter reads it to decide
        ''' whether default credentials may be switched off.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            ' Assigning through Me.Url runs the shadowed setter below. At that point the flag
            ' still holds its language default of False, because the constructor has not set it
            ' yet.
            Me.Url = "http://localhost/wic.services/InventoryServices.asmx"
            ' Uses the inherited IsLocalFileSystemWebService check on the URL just assigned. The
            ' result decides whether default credentials are applied automatically.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Goes through the shadowed setter, which forces the flag to True as a side
                ' effect.
                Me.UseDefaultCredentials = true
                ' Must run after the assignment above, which just set the flag to True. Resetting
                ' it to False marks the credentials as automatic, so a later move to a non-local
                ' URL can turn them off.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' With a non-local default URL, the credentials setting is treated as explicit. A
                ' later Url change therefore never clears UseDefaultCredentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so that assignments made through a reference of this type run the
        ''' credential check. An assignment made through a base-class reference bypasses it and goes
        ''' straight to the base property.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Clears default credentials only when three things hold: the old URL was local,
                ' the credentials were applied automatically, and the new URL is not local. For
                ' example, a client built with a local URL and then pointed at a remote host stops
                ' sending default credentials. If the caller had set UseDefaultCredentials itself
                ' first, the flag is True and the setting survives the move.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly so the flag stays False. No branch here
                    ' turns credentials back on if the URL later returns to a local one.
                    MyBase.UseDefaultCredentials = false
                End If
                ' Assigned only after the check, because the condition reads the old value from
                ' MyBase.Url.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property so that every set made through this type is recorded as an
        ''' explicit choice.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Set to True even when the value written is False. An explicit False is therefore
                ' also protected from the automatic handling in the Url setter.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Public Completed events follow, named after the operations whose callback fields appear
        ''' above. Subscribers attach handlers of the declared delegate types to receive outcomes of
        ''' asynchronous calls.
        ''' </summary>
        Public Event GetProductsCompleted As GetProductsCompletedEventHandler
        
        Public Event GetProductsAtClinicCompleted As GetProductsAtClinicCompletedEventHandler
        
        Public Event GetInventoryForProductCompleted As GetInventoryForProductCompletedEventHandler
        
        Public Event GetInventoryItemCompleted As GetInventoryItemCompletedEventHandler
        
        Public Event GetIssuanceHistoryCompleted As GetIssuanceHistoryCompletedEventHandler
        
        Public Event SaveSignatureCompleted As SaveSignatureCompletedEventHandler
        
        Public Event SaveIssuancesCompleted As SaveIssuancesCompletedEventHandler
        
        Public Event ReturnItemCompleted As ReturnItemCompletedEventHandler
        
        Public Event GetInventoryLocationClinicItemsCompleted As GetInventoryLocationClinicItemsCompletedEventHandler
        
        Public Event GetConsignedBreastpumpItemsCompleted As GetConsignedBreastpumpItemsCompletedEventHandler
        
        ''' <summary>
        ''' Matches the "1" suffixed callback field, so this variant's completions are reported
        ''' separately from GetConsignedBreastpumpItemsCompleted.
        ''' </summary>
        Public Event GetConsignedBreastpumpItems1Completed As GetConsignedBreastpumpItems1CompletedEventHandler
        
        Public Event GetConsignedBreastpumpItems2Completed As GetConsignedBreastpumpItems2CompletedEventHandler
        
        Public Event SaveLoanBreastpumpLocationCompleted As SaveLoanBreastpumpLocationCompletedEventHandler
        
        Public Event RetireInventoryItemCompleted As RetireInventoryItemCompletedEventHandler
        
        Public Event SaveInventoryReplacementCompleted As SaveInventoryReplacementCompletedEventHandler
        
        Public Event DoesInventoryItemExistsCompleted As DoesInventoryItemExistsCompletedEventHandler
        
        Public Event GetManufacturersCompleted As GetManufacturersCompletedEventHandler
        
        Public Event GetBrandsCompleted As GetBrandsCompletedEventHandler
        
        Public Event GetBrandTypesCompleted As GetBrandTypesCompletedEventHandler
        
        Public Event SaveManufacturerCompleted As SaveManufacturerCompletedEventHandler
        
        Public Event SaveBrandCompleted As SaveBrandCompletedEventHandler
        
        Public Event SaveBrandTypeCompleted As SaveBrandTypeCompletedEventHandler
        
        Public Event DeleteManufacturerCompleted As DeleteManufacturerCompletedEventHandler
        
        Public Event DeleteBrandCompleted As DeleteBrandCompletedEventHandler
        
        Public Event DeleteBrandTypeCompleted As DeleteBrandTypeCompletedEventHandler
        
        Public Event SaveProductCompleted As SaveProductCompletedEventHandler
        
        ''' <summary>
        ''' This event list covers the operations from GetProducts through GetBFInventoryList.
        ''' Callback fields such as SaveInventoryOperationCompleted and the ones after it have no
        ''' event declared in this class.
        ''' </summary>
        Public Event GetBFInventoryListCompleted As GetBFInventoryListCompletedEventHandler
        
    End Class
    
End Namespace
