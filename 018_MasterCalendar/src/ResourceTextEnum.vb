''' <summary>
''' Messages named after their number (ErrorMessagennnnn is message nnnnn), for
''' WIC.Common.ResourceManager.GetString.
''' </summary>
Public Enum ResourceTextEnum
    ErrorMessage10032 = 10032
    ConfirmationMessage5092 = 5092
    ErrorMessage20090 = 20090
End Enum
