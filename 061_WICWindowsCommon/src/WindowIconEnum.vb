''' <summary>
''' Icons of WIC.Common.ResourceManager shown by the log windows.
''' </summary>
Public Enum WindowIconEnum
    LogIcon = 1
End Enum
