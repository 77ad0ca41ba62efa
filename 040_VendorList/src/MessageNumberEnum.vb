''' <summary>
''' Numbers of the WIC.Common.ResourceManager messages of the food instrument search.
''' </summary>
Public Enum MessageNumberEnum
    ''' <summary>"An entry is required for the {Control Label}."</summary>
    UserMustEnterAValueForRequiredFields = 10032
    ''' <summary>"No food instruments were found that match the search criteria."</summary>
    NoSearchCriteriaCouldBeFound = 5085
End Enum
