''' <summary>
''' Icons of WIC.Common.ResourceManager shown by the health note windows.
''' </summary>
Public Enum IconKeys
    HealthNote = 1
End Enum
