' Declares the completion events that the FoodInstrumentService SOAP client proxy exposes for its
' prescription, EBT issuance, UPC, food item, food package and distribution item operations. Each
' event is typed by a handler delegate named after it with EventHandler appended, so any
' subscriber must match that delegate's signature. No event is raised here. Because the events are
' members of the partial class, code in any part of FoodInstrumentService can raise them with
' RaiseEvent, which does nothing when no handler is attached.
Option Strict Off
Option Explicit On

Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace FoodInstrumentServices
    
    Partial Public Class FoodInstrumentService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Because the class is partial, each event name may be declared only once across all of
        ''' its parts, and a second declaration of the same name elsewhere would not compile.
        ''' </summary>
        Public Event GetEBTFoodSetsByIssuanceNumbersCompleted As GetEBTFoodSetsByIssuanceNumbersCompletedEventHandler

        ''' <summary>
        ''' GetEBTIssuanceCrossRefCompleted and GetEBTIssuanceCrossRefsCompleted on the next line
        ''' are separate events despite differing by one letter, so a handler attached to one is
        ''' never called for the other.
        ''' </summary>
        Public Event GetEBTIssuanceCrossRefCompleted As GetEBTIssuanceCrossRefCompletedEventHandler

        Public Event GetEBTIssuanceCrossRefsCompleted As GetEBTIssuanceCrossRefsCompletedEventHandler

        Public Event GetIncompleteEBTIssuanceCrossrefsCompleted As GetIncompleteEBTIssuanceCrossrefsCompletedEventHandler

        Public Event SaveEBTIssuanceCrossrefsCompleted As SaveEBTIssuanceCrossrefsCompletedEventHandler

        Public Event GetFoodPrescriptionCompleted As GetFoodPrescriptionCompletedEventHandler

        ''' <summary>
        ''' SaveFoodPrescriptionsCompleted and SaveFoodPrescriptionCompleted just below are distinct
        ''' events with distinct delegate types, so a handler must be attached to the one matching
        ''' the call being awaited.
        ''' </summary>
        Public Event SaveFoodPrescriptionsCompleted As SaveFoodPrescriptionsCompletedEventHandler

        Public Event SaveFoodPrescriptionCompleted As SaveFoodPrescriptionCompletedEventHandler

        Public Event DeleteFoodPrescriptionCompleted As DeleteFoodPrescriptionCompletedEventHandler

        Public Event GetFoodPrescriptionsCompleted As GetFoodPrescriptionsCompletedEventHandler

        Public Event GetAllUPCsCompleted As GetAllUPCsCompletedEventHandler

        Public Event GetAllMappedUPCsCompleted As GetAllMappedUPCsCompletedEventHandler

        Public Event DeleteUPCCompleted As DeleteUPCCompletedEventHandler

        ''' <summary>
        ''' SaveUPCCompleted and SaveUPCsCompleted are likewise independent, and each needs its own
        ''' handler.
        ''' </summary>
        Public Event SaveUPCCompleted As SaveUPCCompletedEventHandler

        Public Event SaveUPCsCompleted As SaveUPCsCompletedEventHandler

        Public Event SaveFoodDistributionItemsCompleted As SaveFoodDistributionItemsCompletedEventHandler

        Public Event UpdateMultipleUpcCompleted As UpdateMultipleUpcCompletedEventHandler

        Public Event GetEbtAuthorizedUpcHistoryDatesCompleted As GetEbtAuthorizedUpcHistoryDatesCompletedEventHandler
        
        ''' <summary>
        ''' Saving, restoring and loading the national UPC file each complete through their own
        ''' event, so a caller tracking all three needs three handlers.
        ''' </summary>
        Public Event SaveNationalUPCFileCompleted As SaveNationalUPCFileCompletedEventHandler
        
        Public Event RestoreNationalUPCFileCompleted As RestoreNationalUPCFileCompletedEventHandler
        
        Public Event LoadNationalUPCFileCompleted As LoadNationalUPCFileCompletedEventHandler
        
        Public Event GetAllFoodItemsCompleted As GetAllFoodItemsCompletedEventHandler
        
        Public Event GetAllActiveFoodDistributionItemsCompleted As GetAllActiveFoodDistributionItemsCompletedEventHandler
        
        Public Event GetAllFoodItemsPerCategoryCompleted As GetAllFoodItemsPerCategoryCompletedEventHandler
        
        Public Event GetAllFoodDistributionItemsPerCategoryCompleted As GetAllFoodDistributionItemsPerCategoryCompletedEventHandler
        
        Public Event GetEBTFoodSetsCompleted As GetEBTFoodSetsCompletedEventHandler
        
        ''' <summary>
        ''' Visual Basic names are case-insensitive, so AddHandler or Handles can refer to
        ''' DeletefoodItemCompleted with any capitalization and still bind to this same event.
        ''' </summary>
        Public Event DeletefoodItemCompleted As DeletefoodItemCompletedEventHandler
        
        Public Event SavefoodItemCompleted As SavefoodItemCompletedEventHandler
        
        Public Event GetFoodItemCompleted As GetFoodItemCompletedEventHandler
        
        Public Event GetFoodItemFormulaCompleted As GetFoodItemFormulaCompletedEventHandler
        
        Public Event GetAllItemPurchaseSizesCompleted As GetAllItemPurchaseSizesCompletedEventHandler
        
        Public Event GetEbtCatSubcatsCompleted As GetEbtCatSubcatsCompletedEventHandler
        
        Public Event SaveEBTCatsSubcatsCompleted As SaveEBTCatsSubcatsCompletedEventHandler
        
        Public Event GetQualatiaErrorMessageCompleted As GetQualatiaErrorMessageCompletedEventHandler
        
        Public Event GetDefaultFoodPrescriptionCompleted As GetDefaultFoodPrescriptionCompletedEventHandler
        
        Public Event GetDefaultFoodItemsCompleted As GetDefaultFoodItemsCompletedEventHandler
        
        Public Event GetFormulaItemsCompleted As GetFormulaItemsCompletedEventHandler
        
        Public Event SaveFoodPackageCompleted As SaveFoodPackageCompletedEventHandler
        
        Public Event SaveFoodPackageItemCompleted As SaveFoodPackageItemCompletedEventHandler
        
        Public Event DeleteFoodPackageCompleted As DeleteFoodPackageCompletedEventHandler
        
        Public Event DeleteFoodPackageItemCompleted As DeleteFoodPackageItemCompletedEventHandler
        
        Public Event GetAllBaseFoodCategoriesCompleted As GetAllBaseFoodCategoriesCompletedEventHandler
        
        Public Event GetAllMilkSubstitutionTypesCompleted As GetAllMilkSubstitutionTypesCompletedEventHandler
        
        ''' <summary>
        ''' GetDefaultFoodPrescriptionsCompleted is separate from the singular
        ''' GetDefaultFoodPrescriptionCompleted declared above.
        ''' </summary>
        Public Event GetDefaultFoodPrescriptionsCompleted As GetDefaultFoodPrescriptionsCompletedEventHandler
        
        Public Event GetFoodPackageInfoCompleted As GetFoodPackageInfoCompletedEventHandler
        
        Public Event GetFoodCategoryListItemsCompleted As GetFoodCategoryListItemsCompletedEventHandler
        
        Public Event GetFoodDistributionItemsCompleted As GetFoodDistributionItemsCompletedEventHandler
        
        ''' <summary>
        ''' GetFoodDistributionItemsForFoodItemCompleted is a separate event from
        ''' GetFoodDistributionItemsCompleted above, even though its name extends the other's.
        ''' </summary>
        Public Event GetFoodDistributionItemsForFoodItemCompleted As GetFoodDistributionItemsForFoodItemCompletedEventHandler

    End Class

End Namespace
