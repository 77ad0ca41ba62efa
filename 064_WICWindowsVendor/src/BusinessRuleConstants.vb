''' <summary>
''' Numbers of the WIC.Common.ResourceManager messages of the inventory audit entry checks.
''' </summary>
Public Enum BusinessRuleConstants
    ''' <summary>"Please enter a value for {Control Label}."</summary>
    FIELD_IS_REQUIRED_10024 = 10024
    ''' <summary>"{Control Label} must be a valid number."</summary>
    FIELD_IS_VALID_NUMBER_10043 = 10043
    ''' <summary>"{Control Label} is not a valid date."</summary>
    DATE_IS_INVALID_10503 = 10503
End Enum
