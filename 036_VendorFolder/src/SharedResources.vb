''' <summary>
''' Message numbers of WIC.Common.ResourceManager.GetString.
''' </summary>
Public NotInheritable Class SharedResources

    ''' <summary>UserMissingPermission: "You do not have permission to {0} {1}." (5109).</summary>
    Public Enum ResourceKeys
        UserMissingPermission = 5109
    End Enum

End Class
