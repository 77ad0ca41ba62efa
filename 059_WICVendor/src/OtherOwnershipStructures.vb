''' <summary>
''' Typed collection of OtherOwnershipStructure objects whose default Item property casts on read,
''' so a wrongly typed element fails with InvalidCastException.
''' </summary>
Public Class OtherOwnershipStructures
    Inherits DRALENIA.BPDS.BusinessObjectCollection
    Default Public Overloads Property Item(ByVal index As Integer) As OtherOwnershipStructure
        Get
            Return CType(MyBase.Item(index), OtherOwnershipStructure)
        End Get
        Set(ByVal Value As OtherOwnershipStructure)
            MyBase.Item(index) = Value
        End Set
    End Property
End Class
