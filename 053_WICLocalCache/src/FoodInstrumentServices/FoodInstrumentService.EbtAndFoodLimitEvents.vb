' Declares completion events for a long list of service operations and implements the
' SearchDirectShippedItems call on this SOAP client proxy in three forms: blocking, Begin/End, and
' event-based async. Each form sends the same ten arguments, in the same order, to the
' SoapHttpClientProtocol base class under the operation name "SearchDirectShippedItems", which
' must match the name in the SOAP action attribute. The blocking and End forms both take the
' reply's first result element as a String. The event-based form shares the
' SearchDirectShippedItemsOperationCompleted delegate field, which is filled on first use and
' reused by every later call. An End call must be given the IAsyncResult returned by the matching
' Begin call.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace FoodInstrumentServices
    
    Partial Public Class FoodInstrumentService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Event GetDefaultFoodPackagesCompleted As GetDefaultFoodPackagesCompletedEventHandler
        
        '''<remarks/>
        Public Event DeleteFoodPrescriptionsCompleted As DeleteFoodPrescriptionsCompletedEventHandler
        
        '''<remarks/>
        Public Event GetOneToOneReconciliationReportDataCompleted As GetOneToOneReconciliationReportDataCompletedEventHandler
        
        '''<remarks/>
        Public Event GetOneToOneReconciliationDirectDistDataCompleted As GetOneToOneReconciliationDirectDistDataCompletedEventHandler
        
        '''<remarks/>
        Public Event GetMaximumBaseFoodLimitCompleted As GetMaximumBaseFoodLimitCompletedEventHandler
        
        '''<remarks/>
        Public Event TransmitAPLFileCompleted As TransmitAPLFileCompletedEventHandler
        
        '''<remarks/>
        Public Event TransmitCatSubcatFileCompleted As TransmitCatSubcatFileCompletedEventHandler
        
        '''<remarks/>
        Public Event EBTIssuanceGetNewIssuanceIDCompleted As EBTIssuanceGetNewIssuanceIDCompletedEventHandler
        
        '''<remarks/>
        Public Event EBTIssuanceFindSentIssuanceIDCompleted As EBTIssuanceFindSentIssuanceIDCompletedEventHandler
        
        '''<remarks/>
        Public Event EBTIssuanceUpdateEBTIssuanceCrossRefCompleted As EBTIssuanceUpdateEBTIssuanceCrossRefCompletedEventHandler
        
        '''<remarks/>
        Public Event EBTIssuanceLogAsEBTPendingCompleted As EBTIssuanceLogAsEBTPendingCompletedEventHandler
        
        '''<remarks/>
        Public Event EBTIssuanceClearAsEBTPendingCompleted As EBTIssuanceClearAsEBTPendingCompletedEventHandler
        
        '''<remarks/>
        Public Event EBTIssuanceIsHouseholdPendingByHHIDCompleted As EBTIssuanceIsHouseholdPendingByHHIDCompletedEventHandler
        
        '''<remarks/>
        Public Event EBTIssuanceIsHouseholdPendingByStateWICIDCompleted As EBTIssuanceIsHouseholdPendingByStateWICIDCompletedEventHandler
        
        '''<remarks/>
        Public Event EBTIssuancePendingCompleted As EBTIssuancePendingCompletedEventHandler
        
        '''<remarks/>
        Public Event LoadBankReconciliationControlCompleted As LoadBankReconciliationControlCompletedEventHandler
        
        '''<remarks/>
        Public Event GetFlaggedChecksCompleted As GetFlaggedChecksCompletedEventHandler
        
        '''<remarks/>
        Public Event GetOverpricedChecksCompleted As GetOverpricedChecksCompletedEventHandler
        
        '''<remarks/>
        Public Event GetEBTComplianceBuyDataCompleted As GetEBTComplianceBuyDataCompletedEventHandler
        
        '''<remarks/>
        Public Event GetInitAndCloseoutParticipationCompleted As GetInitAndCloseoutParticipationCompletedEventHandler
        
        '''<remarks/>
        Public Event GetEBTReconciliationDataCompleted As GetEBTReconciliationDataCompletedEventHandler
        
        '''<remarks/>
        Public Event GetActiveFoodDistributionItemsCompleted As GetActiveFoodDistributionItemsCompletedEventHandler
        
        '''<remarks/>
        Public Event GetMultipliersCompleted As GetMultipliersCompletedEventHandler
        
        '''<remarks/>
        Public Event SaveVendorFoodPriceMultiplierCompleted As SaveVendorFoodPriceMultiplierCompletedEventHandler
        
        '''<remarks/>
        Public Event CheckForCurrentHouseholdSignatureCompleted As CheckForCurrentHouseholdSignatureCompletedEventHandler
        
        '''<remarks/>
        Public Event GetMARCalculationMethodsCompleted As GetMARCalculationMethodsCompletedEventHandler
        
        '''<remarks/>
        Public Event SaveMARCalculationMethodsCompleted As SaveMARCalculationMethodsCompletedEventHandler
        
        '''<remarks/>
        Public Event CheckVendorFoodPriceMultipliersCompleted As CheckVendorFoodPriceMultipliersCompletedEventHandler
        
        '''<remarks/>
        Public Event GetFoodItemLimitInfoCompleted As GetFoodItemLimitInfoCompletedEventHandler
        
        '''<remarks/>
        Public Event GetBaseCatLimitInfoCompleted As GetBaseCatLimitInfoCompletedEventHandler
        
        '''<remarks/>
        Public Event GetFoodItemLimitsCompleted As GetFoodItemLimitsCompletedEventHandler
        
        '''<remarks/>
        Public Event SaveFoodItemLimitsCompleted As SaveFoodItemLimitsCompletedEventHandler
        
        '''<remarks/>
        Public Event SaveBaseFoodCategoryLimitsCompleted As SaveBaseFoodCategoryLimitsCompletedEventHandler
        
        '''<remarks/>
        Public Event GetBaseFoodCategoryLimitsCompleted As GetBaseFoodCategoryLimitsCompletedEventHandler
        
        '''<remarks/>
        Public Event SaveRiskFactorAssociationsCompleted As SaveRiskFactorAssociationsCompletedEventHandler
        
        '''<remarks/>
        Public Event GetRiskFactorAssociationsCompleted As GetRiskFactorAssociationsCompletedEventHandler
        
        '''<remarks/>
        Public Event GetRiskFactorAssociationsSystemAddedCompleted As GetRiskFactorAssociationsSystemAddedCompletedEventHandler
        
        '''<remarks/>
        Public Event GetValidBaseFoodCategoryLimitsCompleted As GetValidBaseFoodCategoryLimitsCompletedEventHandler
        
        '''<remarks/>
        Public Event HasChecksIssuedTodayCompleted As HasChecksIssuedTodayCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/SearchDirectShippedItems", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function SearchDirectShippedItems(ByVal stateWICID As String, ByVal householdID As String, ByVal benefitNumber As String, ByVal issueFrom As Date, ByVal issueTo As Date, ByVal paidFrom As Date, ByVal paidTo As Date, ByVal foodDistributionItemID As Integer, ByVal onlyShowZeroPaidAmount As Boolean, ByVal includeNullPaidDate As Boolean) As String
            ' Invoke finds this method by name and matches the array to its parameters by
            ' position, so the element order must follow the signature exactly. For example,
            ' swapping issueFrom and paidFrom would send each date under the other's element
            ' without any error. The call blocks until the reply arrives, and a SOAP fault or
            ' transport failure is raised here as an exception.
            Dim results() As Object = Me.Invoke("SearchDirectShippedItems", New Object() {stateWICID, householdID, benefitNumber, issueFrom, issueTo, paidFrom, paidTo, foodDistributionItemID, onlyShowZeroPaidAmount, includeNullPaidDate})
            ' The wrapped response holds a single return value, which arrives as element 0. If the
            ' reply carries no value, CType gives Nothing rather than an empty string, so callers
            ' should check for Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSearchDirectShippedItems(ByVal stateWICID As String, ByVal householdID As String, ByVal benefitNumber As String, ByVal issueFrom As Date, ByVal issueTo As Date, ByVal paidFrom As Date, ByVal paidTo As Date, ByVal foodDistributionItemID As Integer, ByVal onlyShowZeroPaidAmount As Boolean, ByVal includeNullPaidDate As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' This builds the same positional argument array as the blocking call and returns at
            ' once. The callback runs when the exchange finishes, and asyncState can be read back
            ' from the returned IAsyncResult's AsyncState.
            Return Me.BeginInvoke("SearchDirectShippedItems", New Object() {stateWICID, householdID, benefitNumber, issueFrom, issueTo, paidFrom, paidTo, foodDistributionItemID, onlyShowZeroPaidAmount, includeNullPaidDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSearchDirectShippedItems(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits if the call is still running. Any fault or network error from the
            ' asynchronous exchange is raised here rather than in the Begin call, so this is where
            ' such exceptions must be caught.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' This uses the same result shape as the blocking form, with element 0 holding the
            ' String return value.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SearchDirectShippedItemsAsync(ByVal stateWICID As String, ByVal householdID As String, ByVal benefitNumber As String, ByVal issueFrom As Date, ByVal issueTo As Date, ByVal paidFrom As Date, ByVal paidTo As Date, ByVal foodDistributionItemID As Integer, ByVal onlyShowZeroPaidAmount As Boolean, ByVal includeNullPaidDate As Boolean)
            ' This convenience overload passes Nothing as userState, so the completion callback
            ' cannot tell one such call from another by its state. Callers that start several
            ' searches at once and need to match each result to its request should use the
            ' overload that takes userState.
            Me.SearchDirectShippedItemsAsync(stateWICID, householdID, benefitNumber, issueFrom, issueTo, paidFrom, paidTo, foodDistributionItemID, onlyShowZeroPaidAmount, includeNullPaidDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SearchDirectShippedItemsAsync(ByVal stateWICID As String, ByVal householdID As String, ByVal benefitNumber As String, ByVal issueFrom As Date, ByVal issueTo As Date, ByVal paidFrom As Date, ByVal paidTo As Date, ByVal foodDistributionItemID As Integer, ByVal onlyShowZeroPaidAmount As Boolean, ByVal includeNullPaidDate As Boolean, ByVal userState As Object)
            ' The completion delegate is created only once, on the first asynchronous call, and
            ' the same instance is reused for every later call. This avoids allocating a new
            ' delegate per request.
            If (Me.SearchDirectShippedItemsOperationCompleted Is Nothing) Then
                ' The delegate points at OnSearchDirectShippedItemsOperationCompleted, which
                ' receives the finished call's state from the base class.
                Me.SearchDirectShippedItemsOperationCompleted = AddressOf Me.OnSearchDirectShippedItemsOperationCompleted
            End If
            ' InvokeAsync returns at once and captures the caller's synchronization context
            ' through the event-based async pattern. The completion delegate therefore runs on
            ' that context, such as the UI thread in a forms application. The userState given here
            ' is handed back unchanged with the result.
            Me.InvokeAsync("SearchDirectShippedItems", New Object() {stateWICID, householdID, benefitNumber, issueFrom, issueTo, paidFrom, paidTo, foodDistributionItemID, onlyShowZeroPaidAmount, includeNullPaidDate}, Me.SearchDirectShippedItemsOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
