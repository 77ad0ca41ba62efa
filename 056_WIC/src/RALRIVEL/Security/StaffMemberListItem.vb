' Holds a staff member's identity, roles and location, and answers role and permission questions
' from those roles. The three fields can be filled by the chained constructors or by the Set
' methods, in any order, and are read back through the read-only properties. IsInRole and
' HasPermission both walk the role collection and stop at the first match. Verify rejects a member
' with no roles, and InitObject hands the base class its field mappings.
Option Strict On
Option Explicit On

Imports System
Imports DRALENIA.BPDS

Namespace WIC.Security
    <Serializable()> _
    Public Class StaffMemberListItem
        Inherits BusinessObject
        Implements IStaffMember

#Region "	Fields	"

        Protected mLocation As ILocation
        Protected mUser As IUser
        Protected mRoles As Roles

#End Region

#Region "	Read-Only Properties	"

        Public ReadOnly Property Identity() As System.Security.Principal.IIdentity _
            Implements IStaffMember.Identity
            Get
                ' The stored user is returned as the identity, so this is Nothing until a user is
                ' given.
                Return mUser
            End Get
        End Property

        Public ReadOnly Property Location() As ILocation Implements IStaffMember.Location
            Get
                Return mLocation
            End Get
        End Property

        Public ReadOnly Property Roles() As Roles Implements IStaffMember.Roles
            Get
                Return mRoles
            End Get
        End Property

#End Region

#Region "	Public Methods	"

        Public Sub New()

        End Sub

        Friend Sub New(ByVal user As IUser)
            Me.New()
            mUser = user
        End Sub

        Friend Sub New(ByVal user As IUser, _
                       ByVal roles As Roles)
            Me.New(user)
            mRoles = roles
        End Sub

        Friend Sub New(ByVal user As IUser, _
                       ByVal roles As Roles, _
                       ByVal location As ILocation)
            Me.New(user, roles)
            mLocation = location
        End Sub


        ''' <summary>
        ''' Returns True at the first role whose Name equals role. When no role matches, the result
        ''' is False.
        ''' </summary>
        Public Function IsInRole(ByVal role As String) As Boolean Implements IStaffMember.IsInRole
            Dim matchRole As Boolean = False

            For Each staffRole As Role In mRoles
                If staffRole.Name = role Then
                    matchRole = True
                    Exit For
                End If
            Next

            Return matchRole
        End Function

        Public Function HasPermission(ByVal accessLevel As AccessLevelTypeEnum, _
                                      ByVal feature As FeatureTypeEnum) _
            As Boolean Implements IStaffMember.HasPermission
            ' Wraps the level and feature in a FeaturePermissionListItem, so both overloads share
            ' the one check below.
            Return HasPermission(New FeaturePermissionListItem(accessLevel, feature))
        End Function

        Public Function HasPermission(ByVal permission As FeaturePermissionListItem) _
            As Boolean Implements IStaffMember.HasPermission
            Dim hasAccess As Boolean = False

            ' With no roles collection the member has no permission, and the result stays False.
            If Not (mRoles Is Nothing) Then
                For Each role As Role In mRoles
                    ' Role.HasPermission decides each grant, and one granting role is enough.
                    If role.HasPermission(permission) Then
                        hasAccess = True
                        Exit For
                    End If
                Next
            End If

            Return hasAccess
        End Function

        Public Sub SetLocation(ByVal location As ILocation) Implements IStaffMember.SetLocation
            mLocation = location
        End Sub

        Public Sub SetRoles(ByVal roles As Roles) Implements IStaffMember.SetRoles
            mRoles = roles
        End Sub

        Public Sub SetUser(ByVal user As IUser) Implements IStaffMember.SetUser
            mUser = user
        End Sub

#End Region

#Region "	Overrides	"

        Protected Overrides Sub InitObject()
            FieldMappings = Mapping.StaffMemberListItemMapping.GetMappings
            FieldValues.Load(FieldMappings)
        End Sub

        Public Overrides Sub Verify()
            ' A Nothing collection and an empty one both fail. For example, Roles with Count 0
            ' throws MissingRolesException carrying this member.
            If mRoles Is Nothing OrElse mRoles.Count < 1 Then
                Throw New MissingRolesException(Me)
            End If
        End Sub

#End Region
    End Class
End Namespace
