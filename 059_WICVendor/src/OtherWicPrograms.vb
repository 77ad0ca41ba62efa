''' <summary>
''' Typed collection whose indexer casts each element to OtherWicProgram on read, raising
''' InvalidCastException for other types.
''' </summary>
Public Class OtherWicPrograms
    Inherits DRALENIA.BPDS.BusinessObjectCollection
    Default Public Overloads Property Item(ByVal index As Integer) As OtherWicProgram
        Get
            Return CType(MyBase.Item(index), OtherWicProgram)
        End Get
        Set(ByVal Value As OtherWicProgram)
            MyBase.Item(index) = Value
        End Set
    End Property
End Class
