''' <summary>
''' The kind of a pending EBT household row (its first column) that the vendor list resolves when it
''' starts: a compliance buy issuance that is still pending, or a pending void (household
''' transaction type 7, as logged by EbtVoidLogAsEbtPending).
''' </summary>
Public Enum ActionType
    PendingIssuance = 1
    PendingVoid = 7
End Enum
