''' <summary>
''' Transaction type of a food instrument item detail row recorded for an EBT benefit message
''' (TransactionTypeId of FoodInstrumentItemDetail). A void is type 3, the type SendEBTVoid gives
''' the items of the sets it voids when its caller names no other.
''' </summary>
Public Enum EBTTransactionTransTypes
    VOID = 3
End Enum
