''' <summary>
''' Feature groups of the role permissions (FeaturePermissionListItem.FeatureGroup, compared as the
''' number's text): the group of the vendor event features.
''' </summary>
Public Enum DashBoardFeatureGroupEnum
    VendorEvents = 1
End Enum
