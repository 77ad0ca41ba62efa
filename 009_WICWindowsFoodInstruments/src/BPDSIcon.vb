''' <summary>
''' Icons of the food instrument windows, for ResourceManager.GetIcon.
''' </summary>
Public Enum BPDSIcon
    VendorIcon = 1
    CheckIcon = 2
End Enum
