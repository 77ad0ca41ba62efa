' Typed indexer over BusinessObjectCollection that casts each stored element to TerminatedVendor
' on read.
Imports DRALENIA.BPDS

Public Class TerminatedVendors

    Inherits BusinessObjectCollection

    Default Public Shadows Property Item(ByVal index As Integer) As TerminatedVendor
        Get
            Return CType(MyBase.Item(index), TerminatedVendor)
        End Get
        Set(ByVal Value As TerminatedVendor)
            MyBase.Item(index) = Value
        End Set
    End Property
End Class
