''' <summary>
''' EBT transaction types the compliance buy windows pass to the EBT void. CaseFedTfnp1 is
''' transaction type 3, the value the void takes when none is given.
''' </summary>
Public Enum EBTCardType As Integer
    CaseFedTfnp1 = 3
End Enum
