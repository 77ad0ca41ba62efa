' Declares the XML-serializable issuance-type enumeration and the event-handler delegate types
' that callers use to receive the results of asynchronous inventory web-service operations. Each
' delegate has the standard (sender, e) event shape, where e describes how one operation finished.
' Most delegates take an event-args class named after their operation, which carries that
' operation's result. The MarkFullItemReceived, ConsignBFInventory and RetireInventoryItem
' handlers take plain System.ComponentModel.AsyncCompletedEventArgs, so their subscribers get only
' the Error, Cancelled and UserState details and no result value. Option Strict Off lets the file
' compile with late binding and implicit narrowing conversions, so type mismatches here surface at
' run time rather than at compile time.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace InventoryServices
    
    ''' <summary>
    ''' XmlTypeAttribute places this enum in the service's XML namespace so that the XmlSerializer
    ''' matches it to the service schema's type, and SerializableAttribute also allows runtime
    ''' serialization. With no XmlEnumAttribute on the members, the XmlSerializer writes and reads
    ''' each value by its exact member name (itBFCounselor, itParticipant or itNonWicWoman).
    ''' Renaming a member therefore changes the text exchanged with the service, and a name the
    ''' service does not recognize fails deserialization. The implicit numeric values run 0, 1, 2 in
    ''' declaration order. Reordering members changes those numbers but not the XML text.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5420"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://localhost/Wic.Services/InventoryServices")>  _
    Public Enum IssuanceTypeEnum
        
        '''<remarks/>
        itBFCounselor
        
        '''<remarks/>
        itParticipant
        
        '''<remarks/>
        itNonWicWoman
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub MarkItemReceivedCompletedEventHandler(ByVal sender As Object, ByVal e As MarkItemReceivedCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub MarkFullItemReceivedCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub GetPriorQuantityReceivedCompletedEventHandler(ByVal sender As Object, ByVal e As GetPriorQuantityReceivedCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub GetIssuanceHistoryCompletedEventHandler(ByVal sender As Object, ByVal e As GetIssuanceHistoryCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub GetInventoryLocationsCompletedEventHandler(ByVal sender As Object, ByVal e As GetInventoryLocationsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub GetInventoryLocationCompletedEventHandler(ByVal sender As Object, ByVal e As GetInventoryLocationCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub GetInventoryLocationClinicItemsCompletedEventHandler(ByVal sender As Object, ByVal e As GetInventoryLocationClinicItemsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub GetInventoryLocationMachinesCompletedEventHandler(ByVal sender As Object, ByVal e As GetInventoryLocationMachinesCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub SaveInventoryLocationCompletedEventHandler(ByVal sender As Object, ByVal e As SaveInventoryLocationCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub SaveInventoryLocationMachineCompletedEventHandler(ByVal sender As Object, ByVal e As SaveInventoryLocationMachineCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub SaveLoanBreastpumpLocationCompletedEventHandler(ByVal sender As Object, ByVal e As SaveLoanBreastpumpLocationCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub SaveSignatureCompletedEventHandler(ByVal sender As Object, ByVal e As SaveSignatureCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub ReturnToManufacturerCompletedEventHandler(ByVal sender As Object, ByVal e As ReturnToManufacturerCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub ReturnItemCompletedEventHandler(ByVal sender As Object, ByVal e As ReturnItemCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub SaveInventoryItemCompletedEventHandler(ByVal sender As Object, ByVal e As SaveInventoryItemCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub SaveInventoryCompletedEventHandler(ByVal sender As Object, ByVal e As SaveInventoryCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub GetOrderFormInfoCompletedEventHandler(ByVal sender As Object, ByVal e As GetOrderFormInfoCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub GetSupplierCompletedEventHandler(ByVal sender As Object, ByVal e As GetSupplierCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub GetSuppliersCompletedEventHandler(ByVal sender As Object, ByVal e As GetSuppliersCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub GetProductsCompletedEventHandler(ByVal sender As Object, ByVal e As GetProductsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub GetProductCompletedEventHandler(ByVal sender As Object, ByVal e As GetProductCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub SaveProductCompletedEventHandler(ByVal sender As Object, ByVal e As SaveProductCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub GetPackagingConfigurationsCompletedEventHandler(ByVal sender As Object, ByVal e As GetPackagingConfigurationsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub GetOrderCompletedEventHandler(ByVal sender As Object, ByVal e As GetOrderCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub GetOrderRequestsCompletedEventHandler(ByVal sender As Object, ByVal e As GetOrderRequestsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub GetOrderPackagingCompletedEventHandler(ByVal sender As Object, ByVal e As GetOrderPackagingCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub IsOrderPackageConfigurationExistsCompletedEventHandler(ByVal sender As Object, ByVal e As IsOrderPackageConfigurationExistsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub SaveInventoryReplacementCompletedEventHandler(ByVal sender As Object, ByVal e As SaveInventoryReplacementCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub GetAllBFInventoryListItemsCompletedEventHandler(ByVal sender As Object, ByVal e As GetAllBFInventoryListItemsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub GetBFInventoryConsignedReportListItemsCompletedEventHandler(ByVal sender As Object, ByVal e As GetBFInventoryConsignedReportListItemsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub DeleteOrderRequestCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteOrderRequestCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub DeleteOrderItemCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteOrderItemCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub DeleteOrderPackagingCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteOrderPackagingCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub SaveOrderRequestCompletedEventHandler(ByVal sender As Object, ByVal e As SaveOrderRequestCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub SaveOrderPackagingCompletedEventHandler(ByVal sender As Object, ByVal e As SaveOrderPackagingCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub SaveOrderItemCompletedEventHandler(ByVal sender As Object, ByVal e As SaveOrderItemCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub DeleteProductCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteProductCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub DeleteSupplierCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteSupplierCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub GetBreastPumpPendingReceiptsListItemsCompletedEventHandler(ByVal sender As Object, ByVal e As GetBreastPumpPendingReceiptsListItemsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub GetMultipleUseBreastpumpDetailListItemsCompletedEventHandler(ByVal sender As Object, ByVal e As GetMultipleUseBreastpumpDetailListItemsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub GetBPInventoryReportListItemsCompletedEventHandler(ByVal sender As Object, ByVal e As GetBPInventoryReportListItemsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub GetBFInventoryListCompletedEventHandler(ByVal sender As Object, ByVal e As GetBFInventoryListCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub GetBFInventoryInfoCompletedEventHandler(ByVal sender As Object, ByVal e As GetBFInventoryInfoCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub SaveIssuancesCompletedEventHandler(ByVal sender As Object, ByVal e As SaveIssuancesCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub ConsignBFInventoryCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub RetireInventoryItemCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub GetConsignedBreastpumpItemsCompletedEventHandler(ByVal sender As Object, ByVal e As GetConsignedBreastpumpItemsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub GetConsignedBreastpumpItems2CompletedEventHandler(ByVal sender As Object, ByVal e As GetConsignedBreastpumpItems2CompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub GetConsignedBreastpumpItems1CompletedEventHandler(ByVal sender As Object, ByVal e As GetConsignedBreastpumpItems1CompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub GetInventoryCompletedEventHandler(ByVal sender As Object, ByVal e As GetInventoryCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub GetInventoryItem1CompletedEventHandler(ByVal sender As Object, ByVal e As GetInventoryItem1CompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub GetInventoryItemCompletedEventHandler(ByVal sender As Object, ByVal e As GetInventoryItemCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub GetInventoryForProductCompletedEventHandler(ByVal sender As Object, ByVal e As GetInventoryForProductCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub DeleteInventoryCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteInventoryCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub DeleteInventoryItemCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteInventoryItemCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub DoesInventoryItemExistsCompletedEventHandler(ByVal sender As Object, ByVal e As DoesInventoryItemExistsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub GetInventoryInfoCompletedEventHandler(ByVal sender As Object, ByVal e As GetInventoryInfoCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub GetInventoryConsignedCompletedEventHandler(ByVal sender As Object, ByVal e As GetInventoryConsignedCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub HasInventoryActivityCompletedEventHandler(ByVal sender As Object, ByVal e As HasInventoryActivityCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub GetProductItemsCompletedEventHandler(ByVal sender As Object, ByVal e As GetProductItemsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub DeleteInventoryLocationCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteInventoryLocationCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub IsInventoryLocationAllocatedCompletedEventHandler(ByVal sender As Object, ByVal e As IsInventoryLocationAllocatedCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub GetInventoryConsignedForProductClinicCompletedEventHandler(ByVal sender As Object, ByVal e As GetInventoryConsignedForProductClinicCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub GetInventoryIssuedForProductClinicCompletedEventHandler(ByVal sender As Object, ByVal e As GetInventoryIssuedForProductClinicCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub GetProductsAtClinicCompletedEventHandler(ByVal sender As Object, ByVal e As GetProductsAtClinicCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub GetBrandsCompletedEventHandler(ByVal sender As Object, ByVal e As GetBrandsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub GetBrandTypesCompletedEventHandler(ByVal sender As Object, ByVal e As GetBrandTypesCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub SaveBrandCompletedEventHandler(ByVal sender As Object, ByVal e As SaveBrandCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub SaveBrandTypeCompletedEventHandler(ByVal sender As Object, ByVal e As SaveBrandTypeCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub SaveManufacturerCompletedEventHandler(ByVal sender As Object, ByVal e As SaveManufacturerCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub GetManufacturersCompletedEventHandler(ByVal sender As Object, ByVal e As GetManufacturersCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub DeleteManufacturerCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteManufacturerCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub DeleteBrandCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteBrandCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub DeleteBrandTypeCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteBrandTypeCompletedEventArgs)
    
End Namespace
