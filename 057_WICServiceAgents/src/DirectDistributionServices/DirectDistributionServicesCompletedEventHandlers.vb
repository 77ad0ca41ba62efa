' Declares the callback signatures the DirectDistributionServices proxy raises when its background
' calls finish. Each of the twenty delegates takes a call-specific args type rather than the bare
' AsyncCompletedEventArgs, so even the save and delete completions deliver a value to the handler.
' A handler must match the delegate's parameters, and sender is the object raising the event.
Option Strict Off
Option Explicit On

' The delegate types of the proxy's asynchronous calls (one per XxxCompleted event).
Namespace DirectDistributionServices

    ''' <summary>
    ''' Reciept is spelled this way in the delegate, in its args type and in the Save and Get
    ''' counterparts below. Code using these names must match that spelling.
    ''' </summary>
    Public Delegate Sub DeleteHeldRecieptCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteHeldRecieptCompletedEventArgs)
    Public Delegate Sub GetDIRFoodDistributedCompletedEventHandler(ByVal sender As Object, ByVal e As GetDIRFoodDistributedCompletedEventArgs)
    Public Delegate Sub GetDistributionHistoryCompletedEventHandler(ByVal sender As Object, ByVal e As GetDistributionHistoryCompletedEventArgs)
    Public Delegate Sub GetGroceryItemsCompletedEventHandler(ByVal sender As Object, ByVal e As GetGroceryItemsCompletedEventArgs)
    Public Delegate Sub GetGroceryListDetailCompletedEventHandler(ByVal sender As Object, ByVal e As GetGroceryListDetailCompletedEventArgs)
    Public Delegate Sub GetGroceryListReceiptsCompletedEventHandler(ByVal sender As Object, ByVal e As GetGroceryListReceiptsCompletedEventArgs)
    Public Delegate Sub GetHeldRecieptsCompletedEventHandler(ByVal sender As Object, ByVal e As GetHeldRecieptsCompletedEventArgs)
    ''' <summary>
    ''' Paired with SaveSystemConfigurationCompletedEventHandler further down, and each has its own
    ''' args type.
    ''' </summary>
    Public Delegate Sub GetSystemConfigurationCompletedEventHandler(ByVal sender As Object, ByVal e As GetSystemConfigurationCompletedEventArgs)
    ''' <summary>
    ''' Two inventory loads with separate args types, so a handler reads each result through its own
    ''' event's type.
    ''' </summary>
    Public Delegate Sub LoadCVBActiveInventoryCompletedEventHandler(ByVal sender As Object, ByVal e As LoadCVBActiveInventoryCompletedEventArgs)
    Public Delegate Sub LoadCVBCompleteInventoryCompletedEventHandler(ByVal sender As Object, ByVal e As LoadCVBCompleteInventoryCompletedEventArgs)
    Public Delegate Sub LoadDirectDistributionActiveUpcsCompletedEventHandler(ByVal sender As Object, ByVal e As LoadDirectDistributionActiveUpcsCompletedEventArgs)
    Public Delegate Sub LoadDirectDistributionFoodInstrumentItemsCompletedEventHandler(ByVal sender As Object, ByVal e As LoadDirectDistributionFoodInstrumentItemsCompletedEventArgs)
    Public Delegate Sub LoadDirectDistributionFoodInstrumentsCompletedEventHandler(ByVal sender As Object, ByVal e As LoadDirectDistributionFoodInstrumentsCompletedEventArgs)
    Public Delegate Sub LoadFoodInstrumentItemsHistoryCompletedEventHandler(ByVal sender As Object, ByVal e As LoadFoodInstrumentItemsHistoryCompletedEventArgs)
    Public Delegate Sub SaveCVBInventoryCompletedEventHandler(ByVal sender As Object, ByVal e As SaveCVBInventoryCompletedEventArgs)
    Public Delegate Sub SaveDirectDistributionRedeemedFoodItemsCompletedEventHandler(ByVal sender As Object, ByVal e As SaveDirectDistributionRedeemedFoodItemsCompletedEventArgs)
    Public Delegate Sub SaveGroceryListTransCompletedEventHandler(ByVal sender As Object, ByVal e As SaveGroceryListTransCompletedEventArgs)
    Public Delegate Sub SaveHeldRecieptsCompletedEventHandler(ByVal sender As Object, ByVal e As SaveHeldRecieptsCompletedEventArgs)
    Public Delegate Sub SaveSystemConfigurationCompletedEventHandler(ByVal sender As Object, ByVal e As SaveSystemConfigurationCompletedEventArgs)
    ''' <summary>
    ''' By the AsyncCompletedEventArgs pattern, reading the search result after a failed call
    ''' throws, so handlers check e.Error first.
    ''' </summary>
    Public Delegate Sub SearchCompletedEventHandler(ByVal sender As Object, ByVal e As SearchCompletedEventArgs)

End Namespace
