''' <summary>
''' The fixed adjunctive eligibility programmes, by their ADJUNCTIVEID in
''' ADJUNCTIVEINCOMEELIGIBILITY (the same ids as the income calculator's FoodStampsID to OtherID).
''' </summary>
Public NotInheritable Class AdjunctiveEligibilty
    Public Const FoodStamps As Integer = 1
    Public Const TANFAsstFood As Integer = 2
    Public Const Medicaid As Integer = 3
    Public Const FDPIR As Integer = 4
    Public Const OTHER As Integer = 5
End Class
