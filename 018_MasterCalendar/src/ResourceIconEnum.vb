''' <summary>
''' Window icons for WIC.Common.ResourceManager.GetIcon; the resource schedule windows show icon 4049.
''' </summary>
Public Enum ResourceIconEnum
    WCEligibilityIcon = 4049
End Enum
