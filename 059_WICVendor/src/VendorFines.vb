''' <summary>
''' Collection of VendorFine objects whose typed indexer casts each stored item back to VendorFine,
''' raising InvalidCastException for any other type.
''' </summary>
Public Class VendorFines
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    Default Public Shadows Property Item(ByVal index As Integer) As VendorFine
        Get
            Return CType(MyBase.Item(index), VendorFine)
        End Get
        Set(ByVal Value As VendorFine)
            MyBase.Item(index) = Value
        End Set
    End Property

End Class
