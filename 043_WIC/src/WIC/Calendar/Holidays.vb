' Typed Holiday collection. Its default indexer CType-casts base elements and throws
' InvalidCastException on any non-Holiday.
Namespace WIC.Calendar

    Public Class Holidays

        Inherits  DRALENIA.BPDS.BusinessObjectCollection

        Default Public ReadOnly Property Item(ByVal index As Integer) As Holiday
            Get
                Return CType(MyBase.Item(index), Holiday)
            End Get
        End Property

    End Class

End Namespace
