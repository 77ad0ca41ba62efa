' Inventory order-item statuses and issuance kinds, where alias members reuse a base member's
' value and so compare equal to it.
Namespace WIC.Inventory

       ''' <summary>
       ''' Starts at 1, so ostCancelled is 2 and ostReceiptInFull is 6; 0 names no status.
       ''' </summary>
       Public Enum OrderItemStatusTypeEnum
           ostOrdered = 1
           ostCancelled
           ostTerminated
           ostBackordered
           ostPartialReceipt
           ostReceiptInFull
           Active = ostOrdered
           OnOrder = ostOrdered
           Pending = ostOrdered
           Cancel = ostCancelled
           Cancelled = ostCancelled
           BackOrder = ostBackordered
           ''' <summary>
           ''' SpecialOrder alone among the aliases has a value of its own, 7.
           ''' </summary>
           SpecialOrder = 7
       End Enum


    ''' <summary>
    ''' Members here are unnumbered, so itBFCounselor is 0, itParticipant 1 and itNonWicWoman 2.
    ''' </summary>
    Public Enum IssuanceTypeEnum
        itBFCounselor
        itParticipant
        itNonWicWoman
        WomanCounselor = itParticipant
        WomanBreastPumpIssuance = itParticipant
        NonWicIssuance = itNonWicWoman
        NOWIC = itBFCounselor
        Issue = itParticipant
        NonWicWoman = itNonWicWoman
        ''' <summary>
        ''' A default zero value therefore reads as itBFCounselor.
        ''' </summary>
        None = itBFCounselor
        Participant = itParticipant
    End Enum

End Namespace
