''' <summary>
''' The fixed adjunctive eligibility programmes, by their ADJUNCTIVEID in
''' ADJUNCTIVEINCOMEELIGIBILITY (the same ids as the income calculator's FoodStampsID to OtherID).
''' </summary>
Public Enum AdjunctiveEligibilty As Integer
    FoodStamps = 1
    TANFAsstFood = 2
    Medicaid = 3
    FDPIR = 4
    OTHER = 5
End Enum
