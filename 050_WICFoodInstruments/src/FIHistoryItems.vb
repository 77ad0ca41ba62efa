' Typed collection of FIHistoryItem objects. The default Items property casts each stored element
' to that type when it is read.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base


Public Class FIHistoryItems
    Inherits BusinessObjectCollection

#Region " public methods "
    Default Public ReadOnly Property Items( _
                                       ByVal index As Integer) As FIHistoryItem

        Get
            Return CType(MyBase.Item(index), FIHistoryItem)
        End Get

    End Property

#End Region

End Class
