' Typed collection whose default Item indexer casts each base-collection entry to VendorAgency on
' read and writes values through the base indexer.
Imports DRALENIA.BPDS

Public Class VendorAgencies
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    Public Default Overloads Property Item(ByVal index As Integer) As VendorAgency
        Get
            Return CType(MyBase.Item(index), VendorAgency)
        End Get

        Set(ByVal Value As VendorAgency)
            MyBase.Item(index) = Value
        End Set
    End Property

End Class
