''' <summary>
''' Icons of WIC.Common.ResourceManager shown by the age category window.
''' </summary>
Public Enum Icons
    WicIcon = Global.WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.WICIcon
End Enum
