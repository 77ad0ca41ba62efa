' Acts as a client for a SOAP web service about food instruments, built on SoapHttpClientProtocol,
' which sends each remote operation as a SOAP message over HTTP to the address held in Url. Each
' remote operation gets its own SendOrPostCallback field, and the operations shown here also get
' public completion events; these are the pieces the base class's asynchronous call style works
' with. The constructor sets a default address and decides whether the process's default
' credentials go out with requests. After that, the shadowed Url and UseDefaultCredentials
' properties share the useDefaultCredentialsSetExplicitly flag, so changing the address can undo
' credentials the constructor turned on but never ones a caller chose. Option Strict Off allows
' late binding and implicit narrowing conversions throughout the file.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace FoodInstrumentServices
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="FoodInstrumentServiceSoap", [Namespace]:="http://tempuri.org/Wic.Services/FoodInstrumentService"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class FoodInstrumentService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Holds the delegate that a SynchronizationContext can post to when the asynchronous form
        ''' of SearchDirectShippedItems finishes. It stays Nothing until something assigns it. Every
        ''' operation below has its own field of this type, so each operation keeps a separate
        ''' completion slot.
        ''' </summary>
        Private SearchDirectShippedItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs by name with the GetDirectShipmentOrderNotificationsCompleted event declared at
        ''' the end of the class, just as the first field pairs with
        ''' SearchDirectShippedItemsCompleted.
        ''' </summary>
        Private GetDirectShipmentOrderNotificationsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFISetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private VoidFoodInstrumentsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveFoodInstrumentItemDetailsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFoodInstrumentFiscalRedemptionsReportDataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFoodInstrumentFiscalRedemptionsReportDataSummaryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveCheckLayoutOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DoesStateUseCustomLayoutOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFoodItemMastersOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetStaffMemberIDOnFoodInstrumentOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFoodInstrumentDispositionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAverageParticipantsPerFormulaTypeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFoodInstrumentEBTDispositionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFoodInstrumentRejectionInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFoodItemDetailListItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFoodItemInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveFoodItemInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetListOfPaidItemsWithoutIssuanceOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Kept apart from the GetListOfPaidItemsWithoutIssuance field above, so the MN form of
        ''' that query tracks its completion independently.
        ''' </summary>
        Private GetListOfPaidItemsWithoutIssuanceMNOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetVoidedFoodInstrumentsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFITypeReferenceByTypeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetCashedExceptionsListItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetOutStandingSetsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetIsMotherOfMultiplesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetMemberIssuancesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFoodInstrumentOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFoodInstrumentByIDOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFoodInstrumentsByFoodInstrumentSetIDOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFoodInstrumentSetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The plain void and the EBT void of a single food instrument use two separate fields, so
        ''' one void's completion is never confused with the other's.
        ''' </summary>
        Private VoidFoodInstrumentOperationCompleted As System.Threading.SendOrPostCallback
        
        Private VoidFoodInstrumentEbtOperationCompleted As System.Threading.SendOrPostCallback
        
        Private EbtVoidLogAsEbtPendingOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFisByLastUseDateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFISetHistoryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFIHistoryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFoodInstrumentItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFoodInstrumentItemsWithLinkedItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFoodInstrumentItemDetailsByDistributionItemIdOperationCompleted As System.Threading.SendOrPostCallback
        
        Private MarkFoodInstrumentLostOperationCompleted As System.Threading.SendOrPostCallback
        
        Private MarkFoodInstrumentStolenOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetStopPayFileInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveFoodInstrumentsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveFoodInstrumentIssuancesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveReprintDataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveFoodInstrumentSignatureOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFoodInstrumentSetsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFoodInstrumentSetsForMemberOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFoodInstrumentPrintsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetEBTFoodSetsByIssuanceNumbersOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetEBTIssuanceCrossRefOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetEBTIssuanceCrossRefsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetIncompleteEBTIssuanceCrossrefsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveEBTIssuanceCrossrefsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFoodPrescriptionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveFoodPrescriptionsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveFoodPrescriptionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteFoodPrescriptionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFoodPrescriptionsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAllUPCsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAllMappedUPCsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteUPCOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveUPCOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveUPCsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveFoodDistributionItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpdateMultipleUpcOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetEbtAuthorizedUpcHistoryDatesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveNationalUPCFileOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RestoreNationalUPCFileOperationCompleted As System.Threading.SendOrPostCallback
        
        Private LoadNationalUPCFileOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAllFoodItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAllActiveFoodDistributionItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAllFoodItemsPerCategoryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAllFoodDistributionItemsPerCategoryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetEBTFoodSetsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeletefoodItemOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SavefoodItemOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFoodItemOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFoodItemFormulaOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAllItemPurchaseSizesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetEbtCatSubcatsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveEBTCatsSubcatsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetQualatiaErrorMessageOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetDefaultFoodPrescriptionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetDefaultFoodItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFormulaItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveFoodPackageOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveFoodPackageItemOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteFoodPackageOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteFoodPackageItemOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAllBaseFoodCategoriesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAllMilkSubstitutionTypesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetDefaultFoodPrescriptionsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFoodPackageInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFoodCategoryListItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFoodDistributionItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFoodDistributionItemsForFoodItemOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetDefaultFoodPackagesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteFoodPrescriptionsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetOneToOneReconciliationReportDataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetOneToOneReconciliationDirectDistDataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetMaximumBaseFoodLimitOperationCompleted As System.Threading.SendOrPostCallback
        
        Private TransmitAPLFileOperationCompleted As System.Threading.SendOrPostCallback
        
        Private TransmitCatSubcatFileOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The EBTIssuance fields that start here form a group of EBT issuance operations, each
        ''' with its own completion slot, like every other operation in the class.
        ''' </summary>
        Private EBTIssuanceGetNewIssuanceIDOperationCompleted As System.Threading.SendOrPostCallback
        
        Private EBTIssuanceFindSentIssuanceIDOperationCompleted As System.Threading.SendOrPostCallback
        
        Private EBTIssuanceUpdateEBTIssuanceCrossRefOperationCompleted As System.Threading.SendOrPostCallback
        
        Private EBTIssuanceLogAsEBTPendingOperationCompleted As System.Threading.SendOrPostCallback
        
        Private EBTIssuanceClearAsEBTPendingOperationCompleted As System.Threading.SendOrPostCallback
        
        Private EBTIssuanceIsHouseholdPendingByHHIDOperationCompleted As System.Threading.SendOrPostCallback
        
        Private EBTIssuanceIsHouseholdPendingByStateWICIDOperationCompleted As System.Threading.SendOrPostCallback
        
        Private EBTIssuancePendingOperationCompleted As System.Threading.SendOrPostCallback
        
        Private LoadBankReconciliationControlOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFlaggedChecksOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetOverpricedChecksOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetEBTComplianceBuyDataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetInitAndCloseoutParticipationOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetEBTReconciliationDataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetActiveFoodDistributionItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetMultipliersOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveVendorFoodPriceMultiplierOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CheckForCurrentHouseholdSignatureOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetMARCalculationMethodsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveMARCalculationMethodsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CheckVendorFoodPriceMultipliersOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFoodItemLimitInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetBaseCatLimitInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFoodItemLimitsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveFoodItemLimitsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveBaseFoodCategoryLimitsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetBaseFoodCategoryLimitsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveRiskFactorAssociationsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetRiskFactorAssociationsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetRiskFactorAssociationsSystemAddedOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetValidBaseFoodCategoryLimitsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Last of the per-operation callback fields. Add any new remote operation as another field
        ''' of the same type, plus a matching event if callers need notifications.
        ''' </summary>
        Private HasChecksIssuedTodayOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Records whether the UseDefaultCredentials choice belongs to a caller rather than to the
        ''' constructor. False means the constructor's own setting is still in force, and only then
        ''' may the Url setter switch credentials off. Only the constructor ever sets it back to
        ''' False.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Fixes the starting address and the starting credential policy, so a new instance can
        ''' make calls without further setup.
        ''' </summary>
        Public Sub New()
            ' The base constructor runs first, so base members such as Url and
            ' UseDefaultCredentials exist before the lines below use them.
            MyBase.New
            ' Assigns through the shadowing Url setter rather than the base property, so that
            ' setter's credential test runs even for this first address. At this point
            ' useDefaultCredentialsSetExplicitly still holds its default value, False.
            Me.Url = "http://localhost/Wic.Services/FoodInstrumentService.asmx"
            ' Whatever IsLocalFileSystemWebService returns for the default address picks one of
            ' the two credential policies below.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Goes through the shadowed UseDefaultCredentials setter, which sets the flag to
                ' True as a side effect. That is why the reset on the next line has to come after
                ' this one.
                Me.UseDefaultCredentials = true
                ' Resets the flag so these credentials count as the constructor's choice. A later
                ' move to an address that fails the check can then remove them again.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' When the default address fails the check, credentials stay as the base class set
                ' them. The flag becomes True, which turns off the automatic reset in the Url
                ' setter for the life of this instance.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows hides the base Url only for references typed as this class. Code that holds the
        ''' object through a SoapHttpClientProtocol variable reaches the base property and skips the
        ''' credential logic below.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three tests must pass: the current address passes
                ' IsLocalFileSystemWebService, credentials are still the constructor's, and the
                ' new value fails the check. For example, if the constructor enabled credentials
                ' and then Url is set to an address that fails the check, credentials are turned
                ' off. If a caller had assigned UseDefaultCredentials first, the flag is True and
                ' nothing changes. MyBase.Url is read before the assignment below, so the test
                ' sees the old address.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly, so the flag stays False. This setter has
                    ' no branch that turns credentials back on, so moving back to an address that
                    ' passes the check leaves them off.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The new address is stored whether or not credentials were touched.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property so the class can tell a caller's choice apart from the
        ''' constructor's. References typed as the base class bypass this tracking.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' Passes the value to the base class before marking it explicit. Every assignment
                ' through this property counts as a caller's decision, even one that repeats the
                ' value already in effect.
                MyBase.UseDefaultCredentials = value
                ' Once True, this stops the Url setter from ever clearing credentials, so a
                ' caller's setting survives any later address change.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Callers subscribe here with a handler of the
        ''' SearchDirectShippedItemsCompletedEventHandler delegate type to hear when that operation
        ''' completes. It lines up with the callback field of the same operation name near the top
        ''' of the class.
        ''' </summary>
        Public Event SearchDirectShippedItemsCompleted As SearchDirectShippedItemsCompletedEventHandler
        
        ''' <summary>
        ''' Completion event for GetDirectShipmentOrderNotifications. It works like the
        ''' SearchDirectShippedItems event above and pairs with its own callback field.
        ''' </summary>
        Public Event GetDirectShipmentOrderNotificationsCompleted As GetDirectShipmentOrderNotificationsCompletedEventHandler
        
    End Class
    
End Namespace
