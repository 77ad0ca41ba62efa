''' <summary>
''' Resources of the issuance history: message numbers of WIC.Common.ResourceManager, and the
''' form's icon.
''' </summary>
Public Enum ResourceId
    ''' <summary>Icon of the breastfeeding windows.</summary>
    Icon_Breastfeeding = 1
    ''' <summary>"No records were found that match the search criteria."</summary>
    NoItemsExist = 10013
    ''' <summary>"All required fields must be entered."</summary>
    RequiredField = 33001
End Enum
