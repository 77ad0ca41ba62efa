''' <summary>
''' Named resources of the food instrument windows, for ResourceManager.GetIcon.
''' </summary>
Public Enum ResourceNameEnum
    WIC_SYSTEM_ICON = 1
End Enum
