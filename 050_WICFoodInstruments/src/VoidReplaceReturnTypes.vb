''' <summary>
''' The FOODINSTRUMENTITEMDETAIL transaction types that take benefits back from an issued EBT food
''' instrument (1 is the issuance and 2 the redemption): quantities recovered from the card (3,
''' the type the formula replacement and the void of current benefits write), voided (future
''' benefits voided) and returned.
''' </summary>
Public Enum VoidReplaceReturnTypes
    Recovered = 3
    Voided = 4
    Returned = 5
End Enum
