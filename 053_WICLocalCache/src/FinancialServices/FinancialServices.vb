' Acts as a client for a SOAP financial web service: the class derives from
' SoapHttpClientProtocol, so its calls go over HTTP to whatever address Url holds. For every
' service operation it keeps a SendOrPostCallback field and a Completed event of the same name,
' the pair that carries a finished operation back to its caller. The constructor, the Url setter
' and the UseDefaultCredentials setter share one private flag. That flag records whether Windows
' credentials were turned on automatically or chosen by a caller. The order of steps matters: the
' constructor assigns the address before testing it, and the Url setter tests the old address
' before storing the new one.
Namespace FinancialServices
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="FinancialServicesSoap", [Namespace]:="http://tempuri.org/Wic.Services/FinancialServices")>  _
    Partial Public Class FinancialServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' One callback per service operation. SendOrPostCallback is the delegate a
        ''' SynchronizationContext posts to, so an operation's completion can reach the thread that
        ''' started it.
        ''' </summary>
        Private GetAccountingPeriodsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' SendOrPostCallback takes a single Object argument, so any state a completion needs must
        ''' travel inside that one value.
        ''' </summary>
        Private GetBankExceptionsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetBankReconciliationsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetExceptionResolutionsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetBankExceptionHistoryDSOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The unpost, post and swap operations each have their own field, so setting one
        ''' operation's callback never replaces another's.
        ''' </summary>
        Private UnPostToFoodInstrumentOperationCompleted As System.Threading.SendOrPostCallback
        
        Private PostToFoodInstrumentOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SwapToFoodInstrumentOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetBankExceptionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveBankExceptionAndHistoryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private LoadAgencyVoucherAuditOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAllAccountingPeriodsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The plural and singular save operations are separate fields despite their similar names,
        ''' so changing one leaves the other's callback untouched.
        ''' </summary>
        Private SaveAccountingPeriodsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveAccountingPeriodOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAllFundsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveFundOperationCompleted As System.Threading.SendOrPostCallback
        
        Private IsFundInUseOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteFundOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAllStatementsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveStatementOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetStatementOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetStatementLinesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveStatementLineOperationCompleted As System.Threading.SendOrPostCallback
        
        Private IsStatementLineInUseOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteStatementLineOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetStatementLineAccountsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveStatementLineAccountsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveStatementLineAccountOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteStatementLineAccountOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFundObligationVariantsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetDistinctFundObligationVariantYearsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveFundObligationVariantsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveFundObligationVariantOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetDistinctFinancialYearsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAllFinancialAccountsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveFinancialAccountOperationCompleted As System.Threading.SendOrPostCallback
        
        Private IsFinancialAccountInUseOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteFinancialAccountOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAllNaturalAccountsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveNaturalAccountOperationCompleted As System.Threading.SendOrPostCallback
        
        Private IsNaturalAccountInUseOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteNaturalAccountOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFundFinancialAccountsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetJournalInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveJournalOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveJournalEntryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private PostJournalOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteJournalOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteJournalEntryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAllFundFinancialAccountsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SearchJournalOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFinancialAccountBalancesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private IsJournalEntriesExistsForFundOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveRebateSupplierOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteRebateSupplierOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetRebateManufacturerProductsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveRebateManufacturerProductOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteRebateManufacturerProductOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveRebateAgreementOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteRebateAgreementOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetRebateSchedulesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveRebateScheduleOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetRebateAgreementItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveRebateAgreementItemOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteRebateAgreementItemOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetRebateAgreementItemRxsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetRebateSupplierListItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetRebateSupplierInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFinancialsMasterOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetSortedAccountingPeriodsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveRebateAgreementItemRxsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFoodObligationExpenditureReportDataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetObligationValueForOutstandingFIsIssuedOperationCompleted As System.Threading.SendOrPostCallback
        
        Private IsProductInUseOperationCompleted As System.Threading.SendOrPostCallback
        
        Private IsSupplierInUseOperationCompleted As System.Threading.SendOrPostCallback
        
        Private IsAgreementInUseOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteRebateAgreementItemRxOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetRebateScheduleInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Like every callback here, this field belongs to the instance and not to the class, so
        ''' two proxy objects never share a completion callback.
        ''' </summary>
        Private GetDatasetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CreateTableOperationCompleted As System.Threading.SendOrPostCallback
        
        Private InsertDataIntoTableOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DropTableOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetTempTableNameOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFoodInstrumentsRedeemedOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetWICCloseoutSummaryReportDataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFIReconciliationExcReportDataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFIReconciliationExcReportDataForUIOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFIReconciliationSumReportDataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFundManagementSummaryReportDataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAllRebateSuppliersOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetSupplierRebateReportDataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAverageCostPerFITypeReportDataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFIRejectedForPaymentReportDataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFIRedemptionSummaryReportDataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetRebateInvoiceReportDataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetRebateProjectionsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetRebateAccountTransactionsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveRebateAccountTransactionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteRebateAccountTransactionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private HasRebateAccountTransactionsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetRebateInvoiceInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteRebateScheduleOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Last of the callback fields. Each one is paired by name with an event below, so adding
        ''' an operation means adding both a field here and an event there to keep the pairing
        ''' intact.
        ''' </summary>
        Private GetPrintCoverLetterReportDataOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once the credential choice is final: set by a caller, or the starting address was
        ''' not local. False only while default credentials were turned on automatically for a local
        ''' address, which lets the Url setter take them back.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Runs the base constructor, then sets the address and the credential mode. When it
        ''' returns, the flag is False only if the starting address counted as local.
        ''' </summary>
        Public Sub New()
            ' The base constructor runs first, so base properties such as credentials hold their
            ' defaults before the address logic below reads or changes them.
            MyBase.New
            ' Default address only. Callers normally replace it through Url, and the credential
            ' rule in that setter then applies.
            Me.Url = "http://localhost/Wic.Services/FinancialServices.asmx"
            ' Windows credentials go out automatically only for a local service. Clearing the flag
            ' marks this as an automatic choice, so a later move to a remote address can undo it.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This assignment goes through the Shadows setter further down, which also sets
                ' the explicit flag to True as a side effect.
                Me.UseDefaultCredentials = true
                ' This must come after the line above, because the setter has just marked the
                ' choice as explicit and this line resets it. If the two lines were swapped, the
                ' flag would stay True and a later move to a remote Url would never turn the
                ' credentials off.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-local starting address, credentials stay at the base value and the
                ' flag blocks the Url setter from changing them.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows, not Overrides. A call through a SoapHttpClientProtocol reference reaches the
        ''' base property and skips the credential rule below.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                ' Reads go straight to the base, so the value is the same whichever reference type
                ' is used. Only assignment behaves differently through this class.
                Return MyBase.Url
            End Get
            Set
                ' All three must hold: the old address is local, credentials were turned on
                ' automatically, and the new address is not local. For example, moving from a
                ' local address to a remote one with no earlier UseDefaultCredentials call turns
                ' credentials off. If a caller had set UseDefaultCredentials = True first, they
                ' stay on.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' This writes MyBase, not Me. Going through Me would set the explicit flag and
                    ' make the automatic choice look like a caller's.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The address is assigned only after the check, because the check reads the old
                ' address from MyBase.Url.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Any assignment, even one that repeats the current value, fixes the choice so later
        ''' address changes leave it alone.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                ' Reading does not touch the flag, so checking the current value never freezes the
                ' automatic choice.
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' The base value is written first. The flag set below then stops the Url setter
                ' from changing it, whether the value written was True or False.
                MyBase.UseDefaultCredentials = value
                ' Example: the constructor turns credentials on automatically for a local address.
                ' If a caller then writes False here, the flag becomes True and a later move to a
                ' remote address has nothing to undo. If the caller writes True instead,
                ' credentials stay on through that move.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' One Completed event per operation, matching the callback field of the same name.
        ''' </summary>
        Public Event GetAccountingPeriodsCompleted As GetAccountingPeriodsCompletedEventHandler
        
        ''' <summary>
        ''' Each event is declared with its own delegate type named after its operation, so a
        ''' handler must match that delegate's signature and not a shared one.
        ''' </summary>
        Public Event GetBankExceptionsCompleted As GetBankExceptionsCompletedEventHandler
        
        Public Event GetBankReconciliationsCompleted As GetBankReconciliationsCompletedEventHandler
        
        Public Event GetExceptionResolutionsCompleted As GetExceptionResolutionsCompletedEventHandler
        
        Public Event GetBankExceptionHistoryDSCompleted As GetBankExceptionHistoryDSCompletedEventHandler
        
        ''' <summary>
        ''' In VB, raising an event that has no handlers attached does nothing, so subscribing to
        ''' any of these events is optional.
        ''' </summary>
        Public Event UnPostToFoodInstrumentCompleted As UnPostToFoodInstrumentCompletedEventHandler
        
        Public Event PostToFoodInstrumentCompleted As PostToFoodInstrumentCompletedEventHandler
        
        Public Event SwapToFoodInstrumentCompleted As SwapToFoodInstrumentCompletedEventHandler
        
        Public Event GetBankExceptionCompleted As GetBankExceptionCompletedEventHandler
        
        Public Event SaveBankExceptionAndHistoryCompleted As SaveBankExceptionAndHistoryCompletedEventHandler
        
        ''' <summary>
        ''' Events are instance members, so a handler added on one proxy object hears only
        ''' completions from that object.
        ''' </summary>
        Public Event LoadAgencyVoucherAuditCompleted As LoadAgencyVoucherAuditCompletedEventHandler
        
        Public Event GetAllAccountingPeriodsCompleted As GetAllAccountingPeriodsCompletedEventHandler
        
        Public Event SaveAccountingPeriodsCompleted As SaveAccountingPeriodsCompletedEventHandler
        
        ''' <summary>
        ''' The singular and plural accounting period saves have distinct events, so a handler for
        ''' one is not called when the other completes.
        ''' </summary>
        Public Event SaveAccountingPeriodCompleted As SaveAccountingPeriodCompletedEventHandler
        
        Public Event GetAllFundsCompleted As GetAllFundsCompletedEventHandler
        
        ''' <summary>
        ''' A handler attached with AddHandler stays until RemoveHandler is called. While attached,
        ''' it keeps its target object reachable for as long as the proxy lives.
        ''' </summary>
        Public Event SaveFundCompleted As SaveFundCompletedEventHandler
        
    End Class
    
End Namespace
