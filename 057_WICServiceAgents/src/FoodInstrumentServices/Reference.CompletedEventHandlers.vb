' Declares the shared types that a food instrument web service client uses for enum values in SOAP
' messages and for its completion callbacks. The two enums carry XmlTypeAttribute with the service
' namespace, so their member names and order are part of the message format, and renaming or
' reordering them changes what is sent and accepted. Every delegate here takes a sender As Object
' and an event-args object that carries one operation's outcome. Most take their own
' CompletedEventArgs type. Four take the base System.ComponentModel.AsyncCompletedEventArgs:
' DeleteFoodPrescriptions, EBTIssuanceClearAsEBTPending, EBTIssuanceLogAsEBTPending and
' EBTIssuanceUpdateEBTIssuanceCrossRef. That base type exposes only Error, Cancelled and
' UserState, so handlers for those four get no result value to read.
Namespace FoodInstrumentServices
    
    ''' <summary>
    ''' Generated proxy type; regenerating the service reference replaces hand edits here.
    ''' XmlSerializer writes these members by name, for example brprVoided, so the brpr prefix is
    ''' part of the value the service expects and must stay as it is. The namespace string in
    ''' XmlTypeAttribute must match the one the food instrument service uses. It differs in spelling
    ''' from the financial service namespace, and each must stay as generated. Member order fixes
    ''' the integer values: brprOriginalIssuance = 0, brprVoided = 1, brprLostStolen = 2,
    ''' brprCustodyChange = 3, brprReplaced = 4. A field of this type that is never set holds 0 and
    ''' is sent as brprOriginalIssuance rather than being left out. Callers that mean another reason
    ''' must set it explicitly. Casting an integer outside 0 to 4 into this type makes XmlSerializer
    ''' throw when the request is serialized. If the service adds a reason that this client does not
    ''' list, any response carrying it fails to deserialize until the reference is regenerated.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5494"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/Wic.Services/FoodInstrumentService")>  _
    Public Enum BenefitsRePrintReasonEnum
        
        '''<remarks/>
        brprOriginalIssuance
        
        '''<remarks/>
        brprVoided
        
        '''<remarks/>
        brprLostStolen
        
        '''<remarks/>
        brprCustodyChange
        
        '''<remarks/>
        brprReplaced
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub CheckForCurrentHouseholdSignatureCompletedEventHandler(ByVal sender As Object, ByVal e As CheckForCurrentHouseholdSignatureCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub CheckVendorFoodPriceMultipliersCompletedEventHandler(ByVal sender As Object, ByVal e As CheckVendorFoodPriceMultipliersCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub DeleteFoodPackageCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteFoodPackageCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub DeleteFoodPackageItemCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteFoodPackageItemCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub DeleteFoodPrescriptionCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteFoodPrescriptionCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub DeleteFoodPrescriptionsCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub DeleteUPCCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteUPCCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub DeletefoodItemCompletedEventHandler(ByVal sender As Object, ByVal e As DeletefoodItemCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub DoesStateUseCustomLayoutCompletedEventHandler(ByVal sender As Object, ByVal e As DoesStateUseCustomLayoutCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub EBTIssuanceClearAsEBTPendingCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub EBTIssuanceFindSentIssuanceIDCompletedEventHandler(ByVal sender As Object, ByVal e As EBTIssuanceFindSentIssuanceIDCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub EBTIssuanceGetNewIssuanceIDCompletedEventHandler(ByVal sender As Object, ByVal e As EBTIssuanceGetNewIssuanceIDCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub EBTIssuanceIsHouseholdPendingByHHIDCompletedEventHandler(ByVal sender As Object, ByVal e As EBTIssuanceIsHouseholdPendingByHHIDCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub EBTIssuanceIsHouseholdPendingByStateWICIDCompletedEventHandler(ByVal sender As Object, ByVal e As EBTIssuanceIsHouseholdPendingByStateWICIDCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub EBTIssuanceLogAsEBTPendingCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub EBTIssuancePendingCompletedEventHandler(ByVal sender As Object, ByVal e As EBTIssuancePendingCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub EBTIssuanceUpdateEBTIssuanceCrossRefCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub EbtVoidLogAsEbtPendingCompletedEventHandler(ByVal sender As Object, ByVal e As EbtVoidLogAsEbtPendingCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5494"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/Wic.Services/FoodInstrumentService")>  _
    Public Enum FIDispositionSearchByTypeEnum
        
        '''<remarks/>
        CheckNumber
        
        '''<remarks/>
        HouseholdId
        
        '''<remarks/>
        StateWicId
        
        '''<remarks/>
        VendorId
        
        '''<remarks/>
        PAN
        
        ''' <summary>
        ''' SerialNumber takes CheckNumber's value, 0, so it is a second name for the same member,
        ''' not a new search type. After assignment, code cannot tell which name was used: a
        ''' variable set to SerialNumber compares equal to CheckNumber. A Select Case that lists
        ''' both names sends 0 to whichever Case comes first. Enum.ToString on 0 may return any of
        ''' the names that share it, so do not use the text form to find out which name a caller
        ''' picked. Enum.Parse on "SerialNumber" gives 0, the same as parsing "CheckNumber".
        ''' </summary>
        SerialNumber = CheckNumber
        
        ''' <summary>
        ''' WicId takes StateWicId's value, 2, so both names select the same search. Enum.GetNames
        ''' lists 10 names while the distinct values are only 0 to 4. Enum.GetValues lists the
        ''' shared values more than once, so a list built from it without removing duplicates shows
        ''' 2 twice.
        ''' </summary>
        WicId = StateWicId
        ''' <summary>
        ''' BenefitNumber also takes CheckNumber's value, which puts three names on 0: CheckNumber,
        ''' SerialNumber and BenefitNumber. A field of this enum that is never set holds 0, so it
        ''' already matches all three names. Code that must know whether a caller chose a search
        ''' type cannot infer that from a value of 0.
        ''' </summary>
        BenefitNumber = CheckNumber
        ''' <summary>
        ''' EBTPAN takes PAN's value, 4, the highest distinct value. Enum.IsDefined returns True for
        ''' 0 through 4 and False for 5 and above, whichever names the caller uses.
        ''' </summary>
        EBTPAN = PAN
        ''' <summary>
        ''' PARTICIPANTID takes HouseholdId's value, 1. In VB a member without an explicit value
        ''' gets the previous member's value plus one. A member appended below this line without an
        ''' explicit value would therefore get 2 and collide with StateWicId and WicId. Giving it an
        ''' explicit value of 5 keeps it distinct.
        ''' </summary>
        PARTICIPANTID = HouseholdId
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetActiveFoodDistributionItemsCompletedEventHandler(ByVal sender As Object, ByVal e As GetActiveFoodDistributionItemsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetAllActiveFoodDistributionItemsCompletedEventHandler(ByVal sender As Object, ByVal e As GetAllActiveFoodDistributionItemsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetAllBaseFoodCategoriesCompletedEventHandler(ByVal sender As Object, ByVal e As GetAllBaseFoodCategoriesCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetAllFoodDistributionItemsPerCategoryCompletedEventHandler(ByVal sender As Object, ByVal e As GetAllFoodDistributionItemsPerCategoryCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetAllFoodItemsCompletedEventHandler(ByVal sender As Object, ByVal e As GetAllFoodItemsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetAllFoodItemsPerCategoryCompletedEventHandler(ByVal sender As Object, ByVal e As GetAllFoodItemsPerCategoryCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetAllItemPurchaseSizesCompletedEventHandler(ByVal sender As Object, ByVal e As GetAllItemPurchaseSizesCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetAllMappedUPCsCompletedEventHandler(ByVal sender As Object, ByVal e As GetAllMappedUPCsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetAllMilkSubstitutionTypesCompletedEventHandler(ByVal sender As Object, ByVal e As GetAllMilkSubstitutionTypesCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetAllUPCsCompletedEventHandler(ByVal sender As Object, ByVal e As GetAllUPCsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetAllUPCsDatasetCompletedEventHandler(ByVal sender As Object, ByVal e As GetAllUPCsDatasetCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetAverageParticipantsPerFormulaTypeCompletedEventHandler(ByVal sender As Object, ByVal e As GetAverageParticipantsPerFormulaTypeCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetBaseCatLimitInfoCompletedEventHandler(ByVal sender As Object, ByVal e As GetBaseCatLimitInfoCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetBaseFoodCategoryLimitsCompletedEventHandler(ByVal sender As Object, ByVal e As GetBaseFoodCategoryLimitsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetBatchIssueDetailByFISetCompletedEventHandler(ByVal sender As Object, ByVal e As GetBatchIssueDetailByFISetCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetBatchIssueDetailCompletedEventHandler(ByVal sender As Object, ByVal e As GetBatchIssueDetailCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetBatchIssueHistoryCompletedEventHandler(ByVal sender As Object, ByVal e As GetBatchIssueHistoryCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetBatchIssueHistoryDetailCompletedEventHandler(ByVal sender As Object, ByVal e As GetBatchIssueHistoryDetailCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetBatchIssueLettersCompletedEventHandler(ByVal sender As Object, ByVal e As GetBatchIssueLettersCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetCashedExceptionsListItemsCompletedEventHandler(ByVal sender As Object, ByVal e As GetCashedExceptionsListItemsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetDefaultFoodItemsCompletedEventHandler(ByVal sender As Object, ByVal e As GetDefaultFoodItemsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetDefaultFoodPackagesCompletedEventHandler(ByVal sender As Object, ByVal e As GetDefaultFoodPackagesCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetDefaultFoodPrescriptionCompletedEventHandler(ByVal sender As Object, ByVal e As GetDefaultFoodPrescriptionCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetDefaultFoodPrescriptionsCompletedEventHandler(ByVal sender As Object, ByVal e As GetDefaultFoodPrescriptionsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetDirectShipmentOrderNotificationsCompletedEventHandler(ByVal sender As Object, ByVal e As GetDirectShipmentOrderNotificationsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetEBTComplianceBuyDataCompletedEventHandler(ByVal sender As Object, ByVal e As GetEBTComplianceBuyDataCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetEBTFoodSetsByIssuanceNumbersCompletedEventHandler(ByVal sender As Object, ByVal e As GetEBTFoodSetsByIssuanceNumbersCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetEBTFoodSetsCompletedEventHandler(ByVal sender As Object, ByVal e As GetEBTFoodSetsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetEBTIssuanceCrossRefCompletedEventHandler(ByVal sender As Object, ByVal e As GetEBTIssuanceCrossRefCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetEBTIssuanceCrossRefsCompletedEventHandler(ByVal sender As Object, ByVal e As GetEBTIssuanceCrossRefsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetEBTReconciliationDataCompletedEventHandler(ByVal sender As Object, ByVal e As GetEBTReconciliationDataCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetEbtAuthorizedUpcHistoryDatesCompletedEventHandler(ByVal sender As Object, ByVal e As GetEbtAuthorizedUpcHistoryDatesCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetEbtCatSubcatsCompletedEventHandler(ByVal sender As Object, ByVal e As GetEbtCatSubcatsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetFIHistoryCompletedEventHandler(ByVal sender As Object, ByVal e As GetFIHistoryCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetFISetCompletedEventHandler(ByVal sender As Object, ByVal e As GetFISetCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetFISetHistoryCompletedEventHandler(ByVal sender As Object, ByVal e As GetFISetHistoryCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetFITypeReferenceByTypeCompletedEventHandler(ByVal sender As Object, ByVal e As GetFITypeReferenceByTypeCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetFisByLastUseDateCompletedEventHandler(ByVal sender As Object, ByVal e As GetFisByLastUseDateCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetFlaggedChecksCompletedEventHandler(ByVal sender As Object, ByVal e As GetFlaggedChecksCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetFoodCategoryListItemsCompletedEventHandler(ByVal sender As Object, ByVal e As GetFoodCategoryListItemsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetFoodDistributionItemsCompletedEventHandler(ByVal sender As Object, ByVal e As GetFoodDistributionItemsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetFoodDistributionItemsForFoodItemCompletedEventHandler(ByVal sender As Object, ByVal e As GetFoodDistributionItemsForFoodItemCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetFoodInstrumentByIDCompletedEventHandler(ByVal sender As Object, ByVal e As GetFoodInstrumentByIDCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetFoodInstrumentCompletedEventHandler(ByVal sender As Object, ByVal e As GetFoodInstrumentCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetFoodInstrumentDispositionCompletedEventHandler(ByVal sender As Object, ByVal e As GetFoodInstrumentDispositionCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetFoodInstrumentEBTDispositionCompletedEventHandler(ByVal sender As Object, ByVal e As GetFoodInstrumentEBTDispositionCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetFoodInstrumentFiscalRedemptionsReportDataCompletedEventHandler(ByVal sender As Object, ByVal e As GetFoodInstrumentFiscalRedemptionsReportDataCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetFoodInstrumentFiscalRedemptionsReportDataSummaryCompletedEventHandler(ByVal sender As Object, ByVal e As GetFoodInstrumentFiscalRedemptionsReportDataSummaryCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetFoodInstrumentItemDetailsByDistributionItemIdCompletedEventHandler(ByVal sender As Object, ByVal e As GetFoodInstrumentItemDetailsByDistributionItemIdCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetFoodInstrumentItemsCompletedEventHandler(ByVal sender As Object, ByVal e As GetFoodInstrumentItemsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetFoodInstrumentItemsWithLinkedItemsCompletedEventHandler(ByVal sender As Object, ByVal e As GetFoodInstrumentItemsWithLinkedItemsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetFoodInstrumentPrintsCompletedEventHandler(ByVal sender As Object, ByVal e As GetFoodInstrumentPrintsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetFoodInstrumentRejectionInfoCompletedEventHandler(ByVal sender As Object, ByVal e As GetFoodInstrumentRejectionInfoCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetFoodInstrumentSetCompletedEventHandler(ByVal sender As Object, ByVal e As GetFoodInstrumentSetCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetFoodInstrumentSetsCompletedEventHandler(ByVal sender As Object, ByVal e As GetFoodInstrumentSetsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetFoodInstrumentSetsForMemberCompletedEventHandler(ByVal sender As Object, ByVal e As GetFoodInstrumentSetsForMemberCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetFoodInstrumentsByFoodInstrumentSetIDCompletedEventHandler(ByVal sender As Object, ByVal e As GetFoodInstrumentsByFoodInstrumentSetIDCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetFoodInstrumentsInBatchCompletedEventHandler(ByVal sender As Object, ByVal e As GetFoodInstrumentsInBatchCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetFoodItemCompletedEventHandler(ByVal sender As Object, ByVal e As GetFoodItemCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetFoodItemDetailListItemsCompletedEventHandler(ByVal sender As Object, ByVal e As GetFoodItemDetailListItemsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetFoodItemFormulaCompletedEventHandler(ByVal sender As Object, ByVal e As GetFoodItemFormulaCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetFoodItemInfoCompletedEventHandler(ByVal sender As Object, ByVal e As GetFoodItemInfoCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetFoodItemLimitInfoCompletedEventHandler(ByVal sender As Object, ByVal e As GetFoodItemLimitInfoCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetFoodItemLimitsByKeyCompletedEventHandler(ByVal sender As Object, ByVal e As GetFoodItemLimitsByKeyCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetFoodItemLimitsCompletedEventHandler(ByVal sender As Object, ByVal e As GetFoodItemLimitsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetFoodItemMastersCompletedEventHandler(ByVal sender As Object, ByVal e As GetFoodItemMastersCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetFoodPackageInfoCompletedEventHandler(ByVal sender As Object, ByVal e As GetFoodPackageInfoCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetFoodPrescriptionCompletedEventHandler(ByVal sender As Object, ByVal e As GetFoodPrescriptionCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetFoodPrescriptionsCompletedEventHandler(ByVal sender As Object, ByVal e As GetFoodPrescriptionsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetFormulaItemsCompletedEventHandler(ByVal sender As Object, ByVal e As GetFormulaItemsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetIncompleteEBTIssuanceCrossrefsCompletedEventHandler(ByVal sender As Object, ByVal e As GetIncompleteEBTIssuanceCrossrefsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetInitAndCloseoutParticipationCompletedEventHandler(ByVal sender As Object, ByVal e As GetInitAndCloseoutParticipationCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetIsMotherOfMultiplesCompletedEventHandler(ByVal sender As Object, ByVal e As GetIsMotherOfMultiplesCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetQualatiaErrorMessageCompletedEventHandler(ByVal sender As Object, ByVal e As GetQualatiaErrorMessageCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetListOfPaidItemsWithoutIssuanceCompletedEventHandler(ByVal sender As Object, ByVal e As GetListOfPaidItemsWithoutIssuanceCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetListOfPaidItemsWithoutIssuanceMNCompletedEventHandler(ByVal sender As Object, ByVal e As GetListOfPaidItemsWithoutIssuanceMNCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetMARCalculationMethodsCompletedEventHandler(ByVal sender As Object, ByVal e As GetMARCalculationMethodsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetMaximumBaseFoodLimitCompletedEventHandler(ByVal sender As Object, ByVal e As GetMaximumBaseFoodLimitCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetMemberIssuancesCompletedEventHandler(ByVal sender As Object, ByVal e As GetMemberIssuancesCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetMultipliersCompletedEventHandler(ByVal sender As Object, ByVal e As GetMultipliersCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetOneToOneReconciliationDirectDistDataCompletedEventHandler(ByVal sender As Object, ByVal e As GetOneToOneReconciliationDirectDistDataCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetOneToOneReconciliationReportDataCompletedEventHandler(ByVal sender As Object, ByVal e As GetOneToOneReconciliationReportDataCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetOutStandingSetsCompletedEventHandler(ByVal sender As Object, ByVal e As GetOutStandingSetsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetOverpricedChecksCompletedEventHandler(ByVal sender As Object, ByVal e As GetOverpricedChecksCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetRiskFactorAssociationsCompletedEventHandler(ByVal sender As Object, ByVal e As GetRiskFactorAssociationsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub GetRiskFactorAssociationsSystemAddedCompletedEventHandler(ByVal sender As Object, ByVal e As GetRiskFactorAssociationsSystemAddedCompletedEventArgs)
    
End Namespace
