' Acts as a client-side SOAP proxy for an inventory web service, sending calls over HTTP through
' the inherited SoapHttpClientProtocol. The class holds one SendOrPostCallback field per named
' service operation and declares completion events that callers can subscribe to. Its constructor
' points the proxy at a fixed service address and decides from that address whether to send
' default credentials. The shadowed Url and UseDefaultCredentials properties share a flag
' recording whether a caller has chosen credentials, so that a later address change drops default
' credentials only when nobody chose them explicitly.
Option Explicit On
Option Strict Off

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace InventoryServices
''' <remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Web.Services.WebServiceBindingAttribute(Name:="InventoryServicesSoap", [Namespace]:="http://localhost/Wic.Services/InventoryServices")>  _
Partial Public Class InventoryServices
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    ''' <summary>
    ''' Each of these SendOrPostCallback fields is typed to hold a delegate for one named operation;
    ''' neither the constructor nor the properties shown here assign them, so they start as Nothing.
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
    
    Private GetConsignedBreastpumpItems1OperationCompleted As System.Threading.SendOrPostCallback
    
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
    
    Private IsOrderPackageConfigurationExistsOperationCompleted As System.Threading.SendOrPostCallback
    
    Private HasInventoryActivityOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Starts False by default and records whether UseDefaultCredentials counts as a deliberate
    ''' choice; the Url setter reads it so that it never overrides a caller's own setting.
    ''' </summary>
    Private useDefaultCredentialsSetExplicitly As Boolean
    
    '''<remarks/>
    Public Sub New()
        ' Runs the SoapHttpClientProtocol constructor first so the inherited Url and credential
        ' properties are ready before they are assigned below.
        MyBase.New
        ' Assigns through the shadowed Url property rather than MyBase.Url, so the setter's
        ' credential check runs here too, while useDefaultCredentialsSetExplicitly is still False.
        Me.Url = "http://localhost/Wic.Services/InventoryServices.asmx"
        ' The credential decision is taken from the address just assigned, as judged by
        ' IsLocalFileSystemWebService.
        If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
            ' Goes through the shadowed UseDefaultCredentials setter, which also sets the explicit
            ' flag to True as a side effect.
            Me.UseDefaultCredentials = true
            ' Clears the flag after the line above so that enabling default credentials here
            ' counts as automatic rather than a caller's choice; swapping these two lines would
            ' leave the flag True and stop the Url setter from ever clearing the credentials
            ' later.
            Me.useDefaultCredentialsSetExplicitly = false
        Else
            ' For an address that IsLocalFileSystemWebService rejects, the current credential
            ' setting is treated as deliberate, so later Url assignments leave
            ' UseDefaultCredentials untouched.
            Me.useDefaultCredentialsSetExplicitly = true
        End If
    End Sub
    
    ''' <summary>
    ''' Shadows rather than overrides the base Url, so the credential check in the setter runs only
    ''' when the proxy is used through this class's type; code holding a SoapHttpClientProtocol
    ''' reference reaches the base property directly and skips it.
    ''' </summary>
    Public Shadows Property Url() As String
        Get
            Return MyBase.Url
        End Get
        Set
            ' All three conditions must hold: the current address passes
            ' IsLocalFileSystemWebService, nobody set credentials explicitly, and the new address
            ' does not pass it. For example, after the constructor's local branch the flag is
            ' False, so assigning a non-local address switches default credentials off; if the
            ' caller had set UseDefaultCredentials first, the flag is True and the setting is
            ' kept.
            If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                        AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                        AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                ' Writes MyBase directly instead of the shadowed property, so this automatic
                ' change is not recorded as a caller's choice and the flag stays False.
                MyBase.UseDefaultCredentials = false
            End If
            ' The address is stored only after the check, because the check must read the old
            ' value from MyBase.Url before it is replaced.
            MyBase.Url = value
        End Set
    End Property
    
    ''' <summary>
    ''' Shadowed for the same reason as Url: the setter has to record that a choice was made, which
    ''' the base property alone cannot do.
    ''' </summary>
    Public Shadows Property UseDefaultCredentials() As Boolean
        Get
            Return MyBase.UseDefaultCredentials
        End Get
        Set
            ' The value goes straight to the base property; the only extra work here is the flag
            ' on the next line.
            MyBase.UseDefaultCredentials = value
            ' Any assignment, even one that repeats the value already in effect, marks the choice
            ' as explicit, after which the Url setter no longer changes credentials on an address
            ' switch.
            Me.useDefaultCredentialsSetExplicitly = true
        End Set
    End Property
    
    '''<remarks/>
    Public Event GetProductsCompleted As GetProductsCompletedEventHandler
    
    '''<remarks/>
    Public Event GetProductsAtClinicCompleted As GetProductsAtClinicCompletedEventHandler
    
    '''<remarks/>
    Public Event GetInventoryForProductCompleted As GetInventoryForProductCompletedEventHandler
    
    '''<remarks/>
    Public Event GetInventoryItemCompleted As GetInventoryItemCompletedEventHandler
    
    '''<remarks/>
    Public Event GetIssuanceHistoryCompleted As GetIssuanceHistoryCompletedEventHandler
    
    '''<remarks/>
    Public Event SaveSignatureCompleted As SaveSignatureCompletedEventHandler
    
    '''<remarks/>
    Public Event SaveIssuancesCompleted As SaveIssuancesCompletedEventHandler
    
    '''<remarks/>
    Public Event ReturnItemCompleted As ReturnItemCompletedEventHandler
    
    '''<remarks/>
    Public Event GetInventoryLocationClinicItemsCompleted As GetInventoryLocationClinicItemsCompletedEventHandler
    
    '''<remarks/>
    Public Event GetConsignedBreastpumpItemsCompleted As GetConsignedBreastpumpItemsCompletedEventHandler
    
    '''<remarks/>
    Public Event GetConsignedBreastpumpItems1Completed As GetConsignedBreastpumpItems1CompletedEventHandler
    
    '''<remarks/>
    Public Event GetConsignedBreastpumpItems2Completed As GetConsignedBreastpumpItems2CompletedEventHandler
    
    '''<remarks/>
    Public Event SaveLoanBreastpumpLocationCompleted As SaveLoanBreastpumpLocationCompletedEventHandler
    
    '''<remarks/>
    Public Event RetireInventoryItemCompleted As RetireInventoryItemCompletedEventHandler
    
    '''<remarks/>
    Public Event SaveInventoryReplacementCompleted As SaveInventoryReplacementCompletedEventHandler
    
    '''<remarks/>
    Public Event DoesInventoryItemExistsCompleted As DoesInventoryItemExistsCompletedEventHandler
    
    '''<remarks/>
    Public Event GetManufacturersCompleted As GetManufacturersCompletedEventHandler
    
    '''<remarks/>
    Public Event GetBrandsCompleted As GetBrandsCompletedEventHandler
    
    '''<remarks/>
    Public Event GetBrandTypesCompleted As GetBrandTypesCompletedEventHandler
    
    '''<remarks/>
    Public Event SaveManufacturerCompleted As SaveManufacturerCompletedEventHandler
    
    '''<remarks/>
    Public Event SaveBrandCompleted As SaveBrandCompletedEventHandler
    
    '''<remarks/>
    Public Event SaveBrandTypeCompleted As SaveBrandTypeCompletedEventHandler
    
    '''<remarks/>
    Public Event DeleteManufacturerCompleted As DeleteManufacturerCompletedEventHandler
    
    '''<remarks/>
    Public Event DeleteBrandCompleted As DeleteBrandCompletedEventHandler
    
    '''<remarks/>
    Public Event DeleteBrandTypeCompleted As DeleteBrandTypeCompletedEventHandler
    
    '''<remarks/>
    Public Event SaveProductCompleted As SaveProductCompletedEventHandler
    
    '''<remarks/>
    Public Event GetBFInventoryListCompleted As GetBFInventoryListCompletedEventHandler
    
    '''<remarks/>
    Public Event SaveInventoryCompleted As SaveInventoryCompletedEventHandler
    
    '''<remarks/>
    Public Event GetSupplierCompleted As GetSupplierCompletedEventHandler
    
End Class

End Namespace
