''' <summary>
''' Message numbers of WIC.Common.ResourceManager checked by the health note window.
''' </summary>
Public Enum MessageKeys
    ''' <summary>"An entry is required for the {Control Label}."</summary>
    ControlRequired = 10032
End Enum
