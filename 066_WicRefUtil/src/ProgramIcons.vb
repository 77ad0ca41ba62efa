''' <summary>
''' Icons of WIC.Common.ResourceManager shown by the violation type window.
''' </summary>
Public Enum ProgramIcons
    ViolationType = Global.WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.Violation
End Enum
