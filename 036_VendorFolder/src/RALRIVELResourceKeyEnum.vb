''' <summary>
''' Message numbers of WIC.Common.ResourceManager.GetString: CheckPermissionOnTabErrorMessage is
''' "You do not have permission to access {0}." (5108).
''' </summary>
Public Enum RALRIVELResourceKeyEnum
    CheckPermissionOnTabErrorMessage = 5108
End Enum
