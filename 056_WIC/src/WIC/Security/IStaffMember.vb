Imports System.Security.Principal

Namespace WIC.Security
    ''' <summary>
    ''' Defines an interface that encompasses a WIC staff member, including user information current location and rights.
    ''' </summary>
    Public Interface IStaffMember
        Inherits IPrincipal

        ReadOnly Property Location() As ILocation
        ReadOnly Property Roles() As Wic.Security.Roles

        ''' <summary>
        ''' Permission can be asked either as an access level with a feature, or as a single
        ''' FeaturePermissionListItem.
        ''' </summary>
        Function HasPermission(ByVal accessLevel As AccessLevelTypeEnum, ByVal feature As FeatureTypeEnum) As Boolean
        Function HasPermission(ByVal permission As Wic.Security.FeaturePermissionListItem) As Boolean

        ''' <summary>
        ''' Location and Roles are read-only properties, so user, roles and location can change only
        ''' through these setters.
        ''' </summary>
        Sub SetUser(ByVal user As IUser)
        Sub SetRoles(ByVal roles As Wic.Security.Roles)
        Sub SetLocation(ByVal location As ILocation)

    End Interface
End Namespace
