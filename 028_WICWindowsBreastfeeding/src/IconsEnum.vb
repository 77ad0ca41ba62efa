''' <summary>
''' Icons of the counselor contact window.
''' </summary>
Public Enum IconsEnum
    WIC = 1
End Enum
