' Builds staff members and their list behind IStaffMember and IList, so callers never name the
' concrete types. Each overload passes its arguments to the matching StaffMemberListItem
' constructor, and those constructors chain to the shorter ones, so any argument left out stays
' Nothing.
Option Strict On
Option Explicit On

Namespace WIC.Security
    Public NotInheritable Class StaffMemberFactory
        Public Shared Function Create() As IStaffMember
            Return New StaffMemberListItem()
        End Function

        Public Shared Function Create(user As IUser) As IStaffMember
            Return New StaffMemberListItem(user)
        End Function

        Public Shared Function Create(user As IUser, roles As Roles) As IStaffMember
            Return New StaffMemberListItem(user, roles)
        End Function

        Public Shared Function Create(user As IUser, roles As Roles, location As ILocation) As IStaffMember
            Return New StaffMemberListItem(user, roles, location)
        End Function

        Public Shared Function CreateList() As System.Collections.IList
            Return New StaffMemberListItems()
        End Function
    End Class
End Namespace
