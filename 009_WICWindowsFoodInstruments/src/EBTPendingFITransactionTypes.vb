''' <summary>
''' Transaction type of the item details kept in EbtPending_FoodInstrumentItemDetail while an EBT
''' transaction waits to be resolved. Pending voids are type 3, the type
''' ParticipantManager.ResolveEBTPendingVoid reads back.
''' </summary>
Public Enum EBTPendingFITransactionTypes
    VOID = 3
End Enum
