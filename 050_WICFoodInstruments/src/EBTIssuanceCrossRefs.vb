' Typed collection of EBTIssuanceCrossRef objects. The default Items property casts each stored
' element to that type when it is read.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base

Public Class EBTIssuanceCrossRefs
    Inherits BusinessObjectCollection

#Region " public methods "
    Default Public ReadOnly Property Items(ByVal index As Integer) As EBTIssuanceCrossRef
        Get
            Return CType(MyBase.Item(index), EBTIssuanceCrossRef)
        End Get
    End Property

#End Region

End Class
