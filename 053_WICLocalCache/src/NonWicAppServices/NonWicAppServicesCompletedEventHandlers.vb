' Gives each NonWicAppServices completion event its own handler signature, pairing the raising
' object with an argument type made for that one service call, so a handler reads typed results
' without casting them.
Option Strict Off
Option Explicit On

' The delegate types of the proxy's asynchronous calls (one per XxxCompleted event).
Namespace NonWicAppServices

    ''' <summary>
    ''' The sender arrives typed only as Object, so a handler must cast it to reach the proxy
    ''' instance that raised the event.
    ''' </summary>
    Public Delegate Sub DeleteNonWicWomanCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteNonWicWomanCompletedEventArgs)
    Public Delegate Sub GetNonWicWomanInfantInfoCompletedEventHandler(ByVal sender As Object, ByVal e As GetNonWicWomanInfantInfoCompletedEventArgs)
    Public Delegate Sub GetNonWicWomen1CompletedEventHandler(ByVal sender As Object, ByVal e As GetNonWicWomen1CompletedEventArgs)
    Public Delegate Sub GetNonWicWomen2CompletedEventHandler(ByVal sender As Object, ByVal e As GetNonWicWomen2CompletedEventArgs)
    Public Delegate Sub GetNonWicWomenCompletedEventHandler(ByVal sender As Object, ByVal e As GetNonWicWomenCompletedEventArgs)
    Public Delegate Sub SaveNonWicWomanInfantInfoCompletedEventHandler(ByVal sender As Object, ByVal e As SaveNonWicWomanInfantInfoCompletedEventArgs)

End Namespace
