' Carries a Locations collection and a MemberListItems collection together as two plain get/set
' properties with no other logic. Both start as Nothing until a caller assigns them.
Imports Wic.Security
Imports Wic.Participant
Namespace WIC.Calendar
Public Class ScheduleLookup
#Region " Attributes "
    Private mLocations As Locations
    Private mMemberListItems As MemberListItems
    Public Property Locations() As Locations
        Get
            Return mLocations
        End Get
        Set(ByVal Value As Locations)
            mLocations = Value
        End Set
    End Property
    Public Property MemberListItems() As MemberListItems
        Get
            Return mMemberListItems
        End Get
        Set(ByVal Value As MemberListItems)
            mMemberListItems = Value
        End Set
    End Property
#End Region
End Class
End Namespace
