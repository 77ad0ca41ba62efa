' Declares the callback signatures the BreastfeedingServices proxy raises when its background
' calls finish. Every one of the thirteen delegates takes a call-specific args type rather than
' the bare AsyncCompletedEventArgs, so each completion can deliver a value. A subscriber's method
' must match the delegate's parameters, and sender is the object raising the event.
Option Strict Off
Option Explicit On

' The delegate types of the proxy's asynchronous calls (one per XxxCompleted event).
Namespace BreastfeedingServices

    ''' <summary>
    ''' By the AsyncCompletedEventArgs pattern, reading the result after a failed or cancelled call
    ''' throws, so a handler checks e.Error and e.Cancelled first.
    ''' </summary>
    Public Delegate Sub GetBFCounselorContactHistoryCompletedEventHandler(ByVal sender As Object, ByVal e As GetBFCounselorContactHistoryCompletedEventArgs)
    Public Delegate Sub GetBFCounselorReferralsCompletedEventHandler(ByVal sender As Object, ByVal e As GetBFCounselorReferralsCompletedEventArgs)
    Public Delegate Sub GetBFCounselorsCompletedEventHandler(ByVal sender As Object, ByVal e As GetBFCounselorsCompletedEventArgs)
    Public Delegate Sub GetBFSummaryReportItemsCompletedEventHandler(ByVal sender As Object, ByVal e As GetBFSummaryReportItemsCompletedEventArgs)
    Public Delegate Sub GetBFSupplyIssueListItemsCompletedEventHandler(ByVal sender As Object, ByVal e As GetBFSupplyIssueListItemsCompletedEventArgs)
    Public Delegate Sub GetBreastpumpIssueListItemsCompletedEventHandler(ByVal sender As Object, ByVal e As GetBreastpumpIssueListItemsCompletedEventArgs)
    Public Delegate Sub GetBreastpumpIssueToBFCounselorsListItemsCompletedEventHandler(ByVal sender As Object, ByVal e As GetBreastpumpIssueToBFCounselorsListItemsCompletedEventArgs)
    Public Delegate Sub GetBreastpumpLoanedLocationsCompletedEventHandler(ByVal sender As Object, ByVal e As GetBreastpumpLoanedLocationsCompletedEventArgs)
    Public Delegate Sub GetBreastpumpReturnedToManufacturerListItemsCompletedEventHandler(ByVal sender As Object, ByVal e As GetBreastpumpReturnedToManufacturerListItemsCompletedEventArgs)
    Public Delegate Sub GetPeerCounselorReferralDataCompletedEventHandler(ByVal sender As Object, ByVal e As GetPeerCounselorReferralDataCompletedEventArgs)
    Public Delegate Sub LoadBreastPumpIssuanceCompletedEventHandler(ByVal sender As Object, ByVal e As LoadBreastPumpIssuanceCompletedEventArgs)
    ''' <summary>
    ''' Even the two save completions carry a typed args class, so a handler can read what the save
    ''' returned.
    ''' </summary>
    Public Delegate Sub SaveBFCounselorCompletedEventHandler(ByVal sender As Object, ByVal e As SaveBFCounselorCompletedEventArgs)
    Public Delegate Sub SaveBFCounselorContactCompletedEventHandler(ByVal sender As Object, ByVal e As SaveBFCounselorContactCompletedEventArgs)

End Namespace
