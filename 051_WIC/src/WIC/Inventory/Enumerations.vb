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
       End Enum


    Public Enum IssuanceTypeEnum
        itBFCounselor
        itParticipant
        itNonWicWoman
    End Enum

End Namespace
