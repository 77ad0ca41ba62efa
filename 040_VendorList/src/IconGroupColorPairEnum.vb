''' <summary>
''' The images of the add and remove arrow buttons, in their available (enabled) and unavailable
''' (disabled) colours, as ResourceManager.GetImage draws them.
''' </summary>
Public Enum IconGroupColorPairEnum
    AddAvailable = 1
    AddUnavailable
    RemoveAvailable
    RemoveUnavailable
End Enum
