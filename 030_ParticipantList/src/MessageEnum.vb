''' <summary>
''' Messages of the batch issue resolution window; each value is the number of the message text
''' that WIC.Common.ResourceManager.GetString returns.
''' </summary>
Public Enum MessageEnum
    ''' <summary>"You do not have permission to {0} {1}."</summary>
    ErrSecUnauthorizedView = 5109
End Enum
