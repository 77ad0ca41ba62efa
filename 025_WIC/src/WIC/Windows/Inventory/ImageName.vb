Namespace WIC.Windows.Inventory
''' <summary>
''' Icons and images of the inventory windows, handed to WIC.Common.ResourceManager.GetIcon and
''' GetImage.
''' </summary>
Public Enum ImageName
    CreateOrderIcon = 1
    ReportFolderIcon = 2
    ReportFolderImage = 3
End Enum
End Namespace
