' Declares the callback signatures for the batch process service proxy's asynchronous calls. Each
' delegate takes the sender and an event-args object, and a handler attached to the matching
' Completed event runs when that call finishes. Eleven of the fifteen delegates take an args type
' named after their own call. The two delete calls, the purge call and the scheduled-job-control
' save take the plain AsyncCompletedEventArgs, which carries only Error, Cancelled and UserState.
' Option Strict Off lets this file use late binding and implicit narrowing conversions.
Option Strict Off
Option Explicit On

' The delegate types of the proxy's asynchronous calls (one per XxxCompleted event).
Namespace BatchProcessService

    Public Delegate Sub BankFileProcessCompletedEventHandler(ByVal sender As Object, ByVal e As BankFileProcessCompletedEventArgs)
    ''' <summary>
    ''' A handler of this delegate can check Error and Cancelled on the plain args, but it receives
    ''' no typed result from the call.
    ''' </summary>
    Public Delegate Sub DeleteCurrentlyExecutingInfoCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    Public Delegate Sub DeleteScheduledJobStatusCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    Public Delegate Sub GetBankReconciliationStatusCompletedEventHandler(ByVal sender As Object, ByVal e As GetBankReconciliationStatusCompletedEventArgs)
    Public Delegate Sub GetBatchProcessLogMessagesCompletedEventHandler(ByVal sender As Object, ByVal e As GetBatchProcessLogMessagesCompletedEventArgs)
    Public Delegate Sub GetBatchProcessStatusCompletedEventHandler(ByVal sender As Object, ByVal e As GetBatchProcessStatusCompletedEventArgs)
    Public Delegate Sub GetCurrentDBDateTimeCompletedEventHandler(ByVal sender As Object, ByVal e As GetCurrentDBDateTimeCompletedEventArgs)
    Public Delegate Sub GetCurrentlyExecutingCompletedEventHandler(ByVal sender As Object, ByVal e As GetCurrentlyExecutingCompletedEventArgs)
    Public Delegate Sub GetLastBackupDateCompletedEventHandler(ByVal sender As Object, ByVal e As GetLastBackupDateCompletedEventArgs)
    Public Delegate Sub HasProcessScheduledCompletedEventHandler(ByVal sender As Object, ByVal e As HasProcessScheduledCompletedEventArgs)
    Public Delegate Sub IsAnyConflictFoundCompletedEventHandler(ByVal sender As Object, ByVal e As IsAnyConflictFoundCompletedEventArgs)
    Public Delegate Sub PurgeBatchProcessLogMessagesCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    Public Delegate Sub SaveBatchProcessLogMessageCompletedEventHandler(ByVal sender As Object, ByVal e As SaveBatchProcessLogMessageCompletedEventArgs)
    Public Delegate Sub SaveMonthEndRestartCompletedEventHandler(ByVal sender As Object, ByVal e As SaveMonthEndRestartCompletedEventArgs)
    ''' <summary>
    ''' This is the fourth delegate with the plain args type. A handler reacting to the control save
    ''' learns only whether the call failed or was cancelled.
    ''' </summary>
    Public Delegate Sub SaveScheduledJobControlCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

End Namespace
