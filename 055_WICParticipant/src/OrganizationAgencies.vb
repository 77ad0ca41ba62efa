' Typed collection of OrganizationAgency objects. Item casts each stored element back with CType.
Imports DRALENIA.BPDS

<Serializable()> _
Public Class OrganizationAgencies
    Inherits BusinessObjectCollection

    Public Shadows Property Item(ByVal index As Integer) As OrganizationAgency
        Get
            Return CType(MyBase.Item(index), OrganizationAgency)
        End Get
        Set(ByVal value As OrganizationAgency)
            MyBase.Item(index) = value
        End Set
    End Property
End Class
