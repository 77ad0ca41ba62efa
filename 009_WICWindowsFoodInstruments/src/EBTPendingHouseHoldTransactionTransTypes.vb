''' <summary>
''' Error code under which a household is kept in EbtPending_Households while an EBT transaction
''' waits to be resolved. A pending void is code 7, the code ParticipantManager.ResolveEBTPendingVoid
''' clears once the void is resolved.
''' </summary>
Public Enum EBTPendingHouseHoldTransactionTransTypes
    VOID = 7
End Enum
