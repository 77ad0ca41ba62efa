' Typed collection of FIDispositionListItem objects. Reading through the default Items property
' casts the stored element, which throws if it is another type.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base

Public Class FIDispositionListItems
    Inherits BusinessObjectCollection

#Region " public methods "
    Default Public ReadOnly Property Items( _
                                       ByVal index As Integer) As FIDispositionListItem

        Get
            Return CType(MyBase.Item(index), FIDispositionListItem)
        End Get

    End Property

#End Region

End Class
