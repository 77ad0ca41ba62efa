' Typed collection of FollowupRelationship objects; the default Item casts on read, so a foreign
' element makes the getter throw InvalidCastException.
Imports DRALENIA.BPDS
Imports WIC.Vendor.Mapping

Public Class FollowupRelationships
    Inherits BusinessObjectCollection

#Region " Accessors "

    Public Shadows Default Property Item(ByVal index As Integer) As FollowupRelationship
        Get
            Return CType(MyBase.Item(index), FollowupRelationship)
        End Get
        Set(ByVal Value As FollowupRelationship)
            MyBase.Item(index) = Value
        End Set
    End Property

#End Region

End Class
