' Typed indexer over the collection. A read casts the stored element to StateProfile, and CType
' throws InvalidCastException if the element is of another type.
Imports WIC.Common
Namespace WIC.Common
Public Class StateProfiles
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    Default Public Overloads Property Item(ByVal index As Integer) As StateProfile
        Get
            Return CType(MyBase.Item(index), StateProfile)
        End Get
        Set(ByVal Value As StateProfile)
            MyBase.Item(index) = Value
        End Set
    End Property


End Class
End Namespace
