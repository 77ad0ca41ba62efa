' Declares the callback signatures the BatchProcessService proxy raises when its background calls
' finish, so a caller can attach a method that runs once a call completes. Most delegates take a
' call-specific args type that carries the call's return value. Four take the plain
' System.ComponentModel.AsyncCompletedEventArgs because their calls return nothing. A subscriber's
' method must match a delegate's parameters, and sender is the object raising the event.
Option Strict Off
Option Explicit On

' The delegate types of the proxy's asynchronous calls (one per XxxCompleted event).
Namespace BatchProcessService

    ''' <summary>
    ''' By the AsyncCompletedEventArgs pattern, reading the result of a failed or cancelled call
    ''' throws instead of returning a value, so a handler checks e.Error and e.Cancelled before
    ''' reading it.
    ''' </summary>
    Public Delegate Sub BankFileProcessCompletedEventHandler(ByVal sender As Object, ByVal e As BankFileProcessCompletedEventArgs)
    ''' <summary>
    ''' Takes the base args directly, so there is no result. A handler learns only whether the
    ''' delete failed (e.Error), whether it was cancelled (e.Cancelled) and which call it answers
    ''' (e.UserState).
    ''' </summary>
    Public Delegate Sub DeleteCurrentlyExecutingInfoCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    Public Delegate Sub DeleteScheduledJobStatusCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    Public Delegate Sub GetBankReconciliationStatusCompletedEventHandler(ByVal sender As Object, ByVal e As GetBankReconciliationStatusCompletedEventArgs)
    Public Delegate Sub GetBatchProcessLogMessagesCompletedEventHandler(ByVal sender As Object, ByVal e As GetBatchProcessLogMessagesCompletedEventArgs)
    Public Delegate Sub GetBatchProcessStatusCompletedEventHandler(ByVal sender As Object, ByVal e As GetBatchProcessStatusCompletedEventArgs)
    Public Delegate Sub GetBatchTransactionDataCompletedEventHandler(ByVal sender As Object, ByVal e As GetBatchTransactionDataCompletedEventArgs)
    Public Delegate Sub GetCurrentDBDateTimeCompletedEventHandler(ByVal sender As Object, ByVal e As GetCurrentDBDateTimeCompletedEventArgs)
    Public Delegate Sub GetCurrentlyExecutingCompletedEventHandler(ByVal sender As Object, ByVal e As GetCurrentlyExecutingCompletedEventArgs)
    Public Delegate Sub GetEBTConnectionInfoCompletedEventHandler(ByVal sender As Object, ByVal e As GetEBTConnectionInfoCompletedEventArgs)
    Public Delegate Sub GetEBTEODLogDataCompletedEventHandler(ByVal sender As Object, ByVal e As GetEBTEODLogDataCompletedEventArgs)
    Public Delegate Sub GetExpiredBenefitsDataCompletedEventHandler(ByVal sender As Object, ByVal e As GetExpiredBenefitsDataCompletedEventArgs)
    Public Delegate Sub GetLastBackupDateCompletedEventHandler(ByVal sender As Object, ByVal e As GetLastBackupDateCompletedEventArgs)
    Public Delegate Sub GetNxtSeqNumCompletedEventHandler(ByVal sender As Object, ByVal e As GetNxtSeqNumCompletedEventArgs)
    Public Delegate Sub GetQUALATIAReturnFileServiceDataCompletedEventHandler(ByVal sender As Object, ByVal e As GetQUALATIAReturnFileServiceDataCompletedEventArgs)
    Public Delegate Sub GetRedemptionDataCompletedEventHandler(ByVal sender As Object, ByVal e As GetRedemptionDataCompletedEventArgs)
    Public Delegate Sub GetSiteListCompletedEventHandler(ByVal sender As Object, ByVal e As GetSiteListCompletedEventArgs)
    Public Delegate Sub GetVendorActivityDataCompletedEventHandler(ByVal sender As Object, ByVal e As GetVendorActivityDataCompletedEventArgs)
    Public Delegate Sub GetWICActivityDataCompletedEventHandler(ByVal sender As Object, ByVal e As GetWICActivityDataCompletedEventArgs)
    Public Delegate Sub HasProcessScheduledCompletedEventHandler(ByVal sender As Object, ByVal e As HasProcessScheduledCompletedEventArgs)
    Public Delegate Sub IsAnyConflictFoundCompletedEventHandler(ByVal sender As Object, ByVal e As IsAnyConflictFoundCompletedEventArgs)
    ''' <summary>
    ''' Another purge with no result. The EBT return-file purge on the next line, by contrast, has
    ''' its own args type and so returns a value.
    ''' </summary>
    Public Delegate Sub PurgeBatchProcessLogMessagesCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    Public Delegate Sub PurgeEBTReturnFileServiceLogCompletedEventHandler(ByVal sender As Object, ByVal e As PurgeEBTReturnFileServiceLogCompletedEventArgs)
    ''' <summary>
    ''' Recovery completions also get a typed args class, so the handler can read what the recovery
    ''' call returned.
    ''' </summary>
    Public Delegate Sub RecoverBatchFileCompletedEventHandler(ByVal sender As Object, ByVal e As RecoverBatchFileCompletedEventArgs)
    Public Delegate Sub ResetSequenceNumberCompletedEventHandler(ByVal sender As Object, ByVal e As ResetSequenceNumberCompletedEventArgs)
    Public Delegate Sub SaveBankReconciliationTotalCompletedEventHandler(ByVal sender As Object, ByVal e As SaveBankReconciliationTotalCompletedEventArgs)
    Public Delegate Sub SaveBatchProcessLogMessageCompletedEventHandler(ByVal sender As Object, ByVal e As SaveBatchProcessLogMessageCompletedEventArgs)
    Public Delegate Sub SaveEBTConnectionInfoCompletedEventHandler(ByVal sender As Object, ByVal e As SaveEBTConnectionInfoCompletedEventArgs)
    Public Delegate Sub SaveMonthEndRestartCompletedEventHandler(ByVal sender As Object, ByVal e As SaveMonthEndRestartCompletedEventArgs)
    ''' <summary>
    ''' No value comes back from saving job control. e.UserState, the token given when the call
    ''' started, lets one handler tell overlapping saves apart.
    ''' </summary>
    Public Delegate Sub SaveScheduledJobControlCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

End Namespace
