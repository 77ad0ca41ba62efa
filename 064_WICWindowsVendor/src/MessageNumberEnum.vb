''' <summary>
''' Numbers of the WIC.Common.ResourceManager messages of the applicant log, and its icon.
''' </summary>
Public Enum MessageNumberEnum
    ''' <summary>"An entry is required for the {Control Label}."</summary>
    RequiredFieldValidationMsg = 10032
    ''' <summary>"Date entered cannot be in the future."</summary>
    DateGreaterThanValidationMsg = 10005
    ''' <summary>"A valid value must be selected in the {Control Label} field."</summary>
    RequiredSelectionValidationMsg = 10041
    ''' <summary>Icon of the applicant log (the WIC icon).</summary>
    LogApplicationIconMsg = 1
End Enum
