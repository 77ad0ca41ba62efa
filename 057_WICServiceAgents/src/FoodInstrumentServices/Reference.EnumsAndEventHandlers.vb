' Declares the shapes that a food-instrument web service exchanges with its callers: several enums
' that the XML serializer maps to schema types under one shared XML namespace, and one
' completion-handler delegate per service operation. Each delegate takes the sending object and an
' event-args object specific to that operation, which a caller receives when an asynchronous call
' finishes. SaveServiceSiteRedemptionCompletedEventHandler is the one delegate typed with plain
' AsyncCompletedEventArgs, so its handler sees only the error, cancellation flag and user state,
' with no result value. The types share no state and need no call order.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace FoodInstrumentServices
    
    ''' <summary>
    ''' Like the other enums here, ReprintReasonEnum has no explicit values, so its members number
    ''' from zero in declaration order (Lost is 0, Stolen is 1), and an unassigned field of this
    ''' type reads as Lost. XmlSerializer writes enum members as their names, not their numbers, so
    ''' reordering members changes only the in-process integers, while renaming one changes the XML
    ''' text and stops it matching what the service expects. Reading an XML value that names no
    ''' member raises an error during deserialization.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5494"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/Wic.Services/FoodInstrumentService")>  _
    Public Enum ReprintReasonEnum
        
        '''<remarks/>
        Lost
        
        '''<remarks/>
        Stolen
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5494"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/Wic.Services/FoodInstrumentService")>  _
    Public Enum StateOfficeReportEnum
        
        '''<remarks/>
        Agency
        
        '''<remarks/>
        State
        
        '''<remarks/>
        Clinic
        
        '''<remarks/>
        All
        
        '''<remarks/>
        Grantee
        
        '''<remarks/>
        FoodCenter
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5494"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/Wic.Services/FoodInstrumentService")>  _
    Public Enum ModeEnum
        
        '''<remarks/>
        Void
        
        '''<remarks/>
        LostStolen
        
        '''<remarks/>
        CustodyChange
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetFoodInstrumentsAndItemsCompletedEventHandler(ByVal sender As Object, ByVal e As GetFoodInstrumentsAndItemsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveEBTIssuanceCrossrefsCompletedEventHandler(ByVal sender As Object, ByVal e As SaveEBTIssuanceCrossrefsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveEBTCatsSubcatsCompletedEventHandler(ByVal sender As Object, ByVal e As SaveEBTCatsSubcatsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetMaxRecipientInfoCompletedEventHandler(ByVal sender As Object, ByVal e As GetMaxRecipientInfoCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub UpdateMultipleUpcCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateMultipleUpcCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SavefoodItemCompletedEventHandler(ByVal sender As Object, ByVal e As SavefoodItemCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub LoadNationalUPCFileCompletedEventHandler(ByVal sender As Object, ByVal e As LoadNationalUPCFileCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveReprintDataCompletedEventHandler(ByVal sender As Object, ByVal e As SaveReprintDataCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub ReprintFoodInstrumentsInBatchCompletedEventHandler(ByVal sender As Object, ByVal e As ReprintFoodInstrumentsInBatchCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveNationalUPCFileCompletedEventHandler(ByVal sender As Object, ByVal e As SaveNationalUPCFileCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveCheckLayoutCompletedEventHandler(ByVal sender As Object, ByVal e As SaveCheckLayoutCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveBatchIssueErrorsCompletedEventHandler(ByVal sender As Object, ByVal e As SaveBatchIssueErrorsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub UpdateBatchIssueCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateBatchIssueCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub UpdateBatchIssueDetailCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateBatchIssueDetailCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveBatchIssueDetailCompletedEventHandler(ByVal sender As Object, ByVal e As SaveBatchIssueDetailCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveBatchIssueCompletedEventHandler(ByVal sender As Object, ByVal e As SaveBatchIssueCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetRecipientInfo2CompletedEventHandler(ByVal sender As Object, ByVal e As GetRecipientInfo2CompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetLoanBreastpumpInfoAtClinicCompletedEventHandler(ByVal sender As Object, ByVal e As GetLoanBreastpumpInfoAtClinicCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetBreastpumpActivitiesCompletedEventHandler(ByVal sender As Object, ByVal e As GetBreastpumpActivitiesCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetBreastpumpCustodyChangesCompletedEventHandler(ByVal sender As Object, ByVal e As GetBreastpumpCustodyChangesCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetStopPayFileInfoCompletedEventHandler(ByVal sender As Object, ByVal e As GetStopPayFileInfoCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetAPLFileIDCompletedEventHandler(ByVal sender As Object, ByVal e As GetAPLFileIDCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetFoodItemsForFoodCategoryCompletedEventHandler(ByVal sender As Object, ByVal e As GetFoodItemsForFoodCategoryCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub UpdateLastCheckLDTUForListCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateLastCheckLDTUForListCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub TransmitAPLFileCompletedEventHandler(ByVal sender As Object, ByVal e As TransmitAPLFileCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub TransmitCatSubcatFileCompletedEventHandler(ByVal sender As Object, ByVal e As TransmitCatSubcatFileCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetFoodCategoryForFoodItemCompletedEventHandler(ByVal sender As Object, ByVal e As GetFoodCategoryForFoodItemCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetFoodItemOriginCompletedEventHandler(ByVal sender As Object, ByVal e As GetFoodItemOriginCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub UpdateUpcCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateUpcCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveUPCCompletedEventHandler(ByVal sender As Object, ByVal e As SaveUPCCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveUPCsCompletedEventHandler(ByVal sender As Object, ByVal e As SaveUPCsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub AssociateNewUpcCompletedEventHandler(ByVal sender As Object, ByVal e As AssociateNewUpcCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveFoodPackageItemCompletedEventHandler(ByVal sender As Object, ByVal e As SaveFoodPackageItemCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveFoodPackageCompletedEventHandler(ByVal sender As Object, ByVal e As SaveFoodPackageCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub MarkFoodInstrumentLostCompletedEventHandler(ByVal sender As Object, ByVal e As MarkFoodInstrumentLostCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub MarkFoodInstrumentStolenCompletedEventHandler(ByVal sender As Object, ByVal e As MarkFoodInstrumentStolenCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetStaffMemberIDOnFoodInstrumentCompletedEventHandler(ByVal sender As Object, ByVal e As GetStaffMemberIDOnFoodInstrumentCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveFoodInstrumentIssuancesCompletedEventHandler(ByVal sender As Object, ByVal e As SaveFoodInstrumentIssuancesCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetFoodInstrumentCreatedDateTimeCompletedEventHandler(ByVal sender As Object, ByVal e As GetFoodInstrumentCreatedDateTimeCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetAllUpcDictionaryCompletedEventHandler(ByVal sender As Object, ByVal e As GetAllUpcDictionaryCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetFoodInstrumentItemDetailsCompletedEventHandler(ByVal sender As Object, ByVal e As GetFoodInstrumentItemDetailsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetFoodInstrumentsCompletedEventHandler(ByVal sender As Object, ByVal e As GetFoodInstrumentsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetServiceSiteRedemptionsCompletedEventHandler(ByVal sender As Object, ByVal e As GetServiceSiteRedemptionsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetServiceSiteRedemptionsByFoodInstrumentSetIdCompletedEventHandler(ByVal sender As Object, ByVal e As GetServiceSiteRedemptionsByFoodInstrumentSetIdCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveServiceSiteRedemptionCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetServiceSiteRedemptionsByFoodInstrumentIdCompletedEventHandler(ByVal sender As Object, ByVal e As GetServiceSiteRedemptionsByFoodInstrumentIdCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub VoidFoodInstrumentCompletedEventHandler(ByVal sender As Object, ByVal e As VoidFoodInstrumentCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub VoidFoodInstrumentEbtCompletedEventHandler(ByVal sender As Object, ByVal e As VoidFoodInstrumentEbtCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetFoodPrescriptionForFiIdCompletedEventHandler(ByVal sender As Object, ByVal e As GetFoodPrescriptionForFiIdCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveFoodPrescriptionCompletedEventHandler(ByVal sender As Object, ByVal e As SaveFoodPrescriptionCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveFoodPrescriptionsCompletedEventHandler(ByVal sender As Object, ByVal e As SaveFoodPrescriptionsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetFoodPackageCompletedEventHandler(ByVal sender As Object, ByVal e As GetFoodPackageCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetFoodPackageItemsCompletedEventHandler(ByVal sender As Object, ByVal e As GetFoodPackageItemsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetVoidedFoodInstrumentsCompletedEventHandler(ByVal sender As Object, ByVal e As GetVoidedFoodInstrumentsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub VoidFoodInstrumentsCompletedEventHandler(ByVal sender As Object, ByVal e As VoidFoodInstrumentsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveFoodInstrumentsCompletedEventHandler(ByVal sender As Object, ByVal e As SaveFoodInstrumentsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveFoodInstrumentItemDetailsCompletedEventHandler(ByVal sender As Object, ByVal e As SaveFoodInstrumentItemDetailsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetValidBaseFoodCategoryLimitsCompletedEventHandler(ByVal sender As Object, ByVal e As GetValidBaseFoodCategoryLimitsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveBaseFoodCategoryLimitsCompletedEventHandler(ByVal sender As Object, ByVal e As SaveBaseFoodCategoryLimitsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveFoodItemLimitsCompletedEventHandler(ByVal sender As Object, ByVal e As SaveFoodItemLimitsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetCheckIssuancesOnFoodInstrumentCompletedEventHandler(ByVal sender As Object, ByVal e As GetCheckIssuancesOnFoodInstrumentCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetDecliningBalanceCompletedEventHandler(ByVal sender As Object, ByVal e As GetDecliningBalanceCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetCheckNumberCompletedEventHandler(ByVal sender As Object, ByVal e As GetCheckNumberCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetCheckLayoutCompletedEventHandler(ByVal sender As Object, ByVal e As GetCheckLayoutCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveFoodInstrumentSignatureCompletedEventHandler(ByVal sender As Object, ByVal e As SaveFoodInstrumentSignatureCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveMARCalculationMethodsCompletedEventHandler(ByVal sender As Object, ByVal e As SaveMARCalculationMethodsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveRiskFactorAssociationsCompletedEventHandler(ByVal sender As Object, ByVal e As SaveRiskFactorAssociationsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetIssuanceFlagCompletedEventHandler(ByVal sender As Object, ByVal e As GetIssuanceFlagCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveFoodItemInfoCompletedEventHandler(ByVal sender As Object, ByVal e As SaveFoodItemInfoCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub FlagFoodItemAsUsedCompletedEventHandler(ByVal sender As Object, ByVal e As FlagFoodItemAsUsedCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub DoesPackageHaveDirectShippedItemCompletedEventHandler(ByVal sender As Object, ByVal e As DoesPackageHaveDirectShippedItemCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveVendorFoodPriceMultiplierCompletedEventHandler(ByVal sender As Object, ByVal e As SaveVendorFoodPriceMultiplierCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub HasChecksIssuedTodayCompletedEventHandler(ByVal sender As Object, ByVal e As HasChecksIssuedTodayCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetFoodInstrumentLimitCompletedEventHandler(ByVal sender As Object, ByVal e As GetFoodInstrumentLimitCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetFoodInstrumentSetForFiCompletedEventHandler(ByVal sender As Object, ByVal e As GetFoodInstrumentSetForFiCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SaveFoodDistributionItemsCompletedEventHandler(ByVal sender As Object, ByVal e As SaveFoodDistributionItemsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetBatchIssuesCompletedEventHandler(ByVal sender As Object, ByVal e As GetBatchIssuesCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub GetBatchIssueCreditsByCenterCompletedEventHandler(ByVal sender As Object, ByVal e As GetBatchIssueCreditsByCenterCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SetBatchIssueNumberOfChecksMailAddressCompletedEventHandler(ByVal sender As Object, ByVal e As SetBatchIssueNumberOfChecksMailAddressCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub SearchDirectShippedItemsCompletedEventHandler(ByVal sender As Object, ByVal e As SearchDirectShippedItemsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub LoadBankReconciliationControlCompletedEventHandler(ByVal sender As Object, ByVal e As LoadBankReconciliationControlCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")> _
    Public Delegate Sub RestoreNationalUPCFileCompletedEventHandler(ByVal sender As Object, ByVal e As RestoreNationalUPCFileCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5494"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/Wic.Services/FoodInstrumentService")>  _
    Public Enum FoodInstrumentStatusEnum
        
        '''<remarks/>
        Open
        
        '''<remarks/>
        Closed
        
        '''<remarks/>
        Void
        
        '''<remarks/>
        Expired
        
        '''<remarks/>
        Multiple
    End Enum
    
End Namespace
