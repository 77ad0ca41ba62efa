' Declares the completion events of a SOAP web service client class, one event per remote
' operation, covering funds, statements, statement lines and their accounts, fund obligation
' variants, financial years, financial and natural accounts, journals, and rebate suppliers,
' products, agreements, schedules and items. The class is partial and derives from
' SoapHttpClientProtocol, so these events are merged with the members declared in its other parts
' into one type. Each event only holds the list of subscribers that callers build with AddHandler.
' Option Strict and Option Explicit apply to this file only, and forbid implicit narrowing
' conversions, late binding and undeclared variables in it.
Option Strict On
Option Explicit On


Namespace FinancialServices
    
    Partial Public Class FinancialServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each event signals the end of one asynchronous service call. A handler attached after
        ''' the call has finished does not see that result. With no handler attached, raising the
        ''' event does nothing, so the result is dropped silently. SoapHttpClientProtocol raises
        ''' these events through the synchronization context it captured when the call started. A
        ''' call started on the Windows Forms UI thread therefore reports back on that thread, so
        ''' the handler can touch controls directly. Every AddHandler adds another subscription, and
        ''' all of them stay attached until they are removed. If the same handler is added twice, it
        ''' runs twice on each completion.
        ''' </summary>
        Public Event IsFundInUseCompleted As IsFundInUseCompletedEventHandler
        
        ''' <summary>
        ''' Visual Basic lets only the declaring class raise an event. These events can therefore be
        ''' fired only from code inside FinancialServices, in any of its partial parts. Outside code
        ''' can attach and detach handlers but cannot raise them.
        ''' </summary>
        Public Event DeleteFundCompleted As DeleteFundCompletedEventHandler
        
        ''' <summary>
        ''' The delegate type named after As fixes the handler signature. AddHandler checks at
        ''' compile time that a handler matches it, and under Option Strict On it rejects a handler
        ''' whose parameters would need a narrowing conversion.
        ''' </summary>
        Public Event GetAllStatementsCompleted As GetAllStatementsCompletedEventHandler
        
        Public Event SaveStatementCompleted As SaveStatementCompletedEventHandler
        
        Public Event GetStatementCompleted As GetStatementCompletedEventHandler
        
        Public Event GetStatementLinesCompleted As GetStatementLinesCompletedEventHandler
        
        Public Event SaveStatementLineCompleted As SaveStatementLineCompletedEventHandler
        
        Public Event IsStatementLineInUseCompleted As IsStatementLineInUseCompletedEventHandler
        
        Public Event DeleteStatementLineCompleted As DeleteStatementLineCompletedEventHandler
        
        Public Event GetStatementLineAccountsCompleted As GetStatementLineAccountsCompletedEventHandler
        
        Public Event SaveStatementLineAccountsCompleted As SaveStatementLineAccountsCompletedEventHandler
        
        Public Event SaveStatementLineAccountCompleted As SaveStatementLineAccountCompletedEventHandler
        
        Public Event DeleteStatementLineAccountCompleted As DeleteStatementLineAccountCompletedEventHandler
        
        Public Event GetFundObligationVariantsCompleted As GetFundObligationVariantsCompletedEventHandler
        
        Public Event GetDistinctFundObligationVariantYearsCompleted As GetDistinctFundObligationVariantYearsCompletedEventHandler
        
        Public Event SaveFundObligationVariantsCompleted As SaveFundObligationVariantsCompletedEventHandler
        
        Public Event SaveFundObligationVariantCompleted As SaveFundObligationVariantCompletedEventHandler
        
        ''' <summary>
        ''' Declaring each event with a named delegate type, not an inline parameter list, keeps the
        ''' compiler from generating a hidden delegate type. Handlers written for one event type
        ''' therefore cannot be attached to another unless the signatures are compatible.
        ''' </summary>
        Public Event GetDistinctFinancialYearsCompleted As GetDistinctFinancialYearsCompletedEventHandler
        
        Public Event GetAllFinancialAccountsCompleted As GetAllFinancialAccountsCompletedEventHandler
        
        Public Event SaveFinancialAccountCompleted As SaveFinancialAccountCompletedEventHandler
        
        Public Event IsFinancialAccountInUseCompleted As IsFinancialAccountInUseCompletedEventHandler
        
        Public Event DeleteFinancialAccountCompleted As DeleteFinancialAccountCompletedEventHandler
        
        Public Event GetAllNaturalAccountsCompleted As GetAllNaturalAccountsCompletedEventHandler
        
        Public Event SaveNaturalAccountCompleted As SaveNaturalAccountCompletedEventHandler
        
        Public Event IsNaturalAccountInUseCompleted As IsNaturalAccountInUseCompletedEventHandler
        
        Public Event DeleteNaturalAccountCompleted As DeleteNaturalAccountCompletedEventHandler
        
        Public Event GetFundFinancialAccountsCompleted As GetFundFinancialAccountsCompletedEventHandler
        
        Public Event GetJournalInfoCompleted As GetJournalInfoCompletedEventHandler
        
        Public Event SaveJournalCompleted As SaveJournalCompletedEventHandler
        
        Public Event SaveJournalEntryCompleted As SaveJournalEntryCompletedEventHandler
        
        ''' <summary>
        ''' Calling RemoveHandler with a handler that was never added, or was already removed,
        ''' leaves the subscriber list unchanged and raises no error.
        ''' </summary>
        Public Event PostJournalCompleted As PostJournalCompletedEventHandler
        
        Public Event DeleteJournalCompleted As DeleteJournalCompletedEventHandler
        
        Public Event DeleteJournalEntryCompleted As DeleteJournalEntryCompletedEventHandler
        
        Public Event GetAllFundFinancialAccountsCompleted As GetAllFundFinancialAccountsCompletedEventHandler
        
        Public Event SearchJournalCompleted As SearchJournalCompletedEventHandler
        
        Public Event GetFinancialAccountBalancesCompleted As GetFinancialAccountBalancesCompletedEventHandler
        
        ''' <summary>
        ''' A form that holds the client in a WithEvents variable can wire handlers to these events
        ''' with a Handles clause instead of AddHandler. Those handlers follow the variable, so they
        ''' detach when another instance is assigned.
        ''' </summary>
        Public Event IsJournalEntriesExistsForFundCompleted As IsJournalEntriesExistsForFundCompletedEventHandler
        
        Public Event SaveRebateSupplierCompleted As SaveRebateSupplierCompletedEventHandler
        
        Public Event DeleteRebateSupplierCompleted As DeleteRebateSupplierCompletedEventHandler
        
        Public Event GetRebateManufacturerProductsCompleted As GetRebateManufacturerProductsCompletedEventHandler
        
        Public Event SaveRebateManufacturerProductCompleted As SaveRebateManufacturerProductCompletedEventHandler
        
        Public Event DeleteRebateManufacturerProductCompleted As DeleteRebateManufacturerProductCompletedEventHandler
        
        Public Event SaveRebateAgreementCompleted As SaveRebateAgreementCompletedEventHandler
        
        Public Event DeleteRebateAgreementCompleted As DeleteRebateAgreementCompletedEventHandler
        
        Public Event GetRebateSchedulesCompleted As GetRebateSchedulesCompletedEventHandler
        
        Public Event SaveRebateScheduleCompleted As SaveRebateScheduleCompletedEventHandler
        
        Public Event GetRebateAgreementItemsCompleted As GetRebateAgreementItemsCompletedEventHandler
        
        Public Event SaveRebateAgreementItemCompleted As SaveRebateAgreementItemCompletedEventHandler
        
        Public Event DeleteRebateAgreementItemCompleted As DeleteRebateAgreementItemCompletedEventHandler
        
        ''' <summary>
        ''' Handlers run one after another in the order they were attached. If one throws, the
        ''' exception leaves RaiseEvent, and the handlers after it do not run for that completion.
        ''' </summary>
        Public Event GetRebateAgreementItemRxsCompleted As GetRebateAgreementItemRxsCompletedEventHandler
    End Class
    
End Namespace
