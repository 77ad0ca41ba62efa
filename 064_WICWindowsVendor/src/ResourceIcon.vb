''' <summary>
''' Icons of WIC.Common.ResourceManager used by the vendor windows.
''' </summary>
Public Enum ResourceIcon
    ''' <summary>The WIC icon.</summary>
    wic = 1
End Enum
