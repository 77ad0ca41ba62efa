' Typed collection of FIRejectionItem objects. The default Items property casts each stored
' element to that type when it is read.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base


Public Class FIRejectionItems
    Inherits BusinessObjectCollection

#Region " public methods "
    Default Public ReadOnly Property Items( _
                                       ByVal index As Integer) As FIRejectionItem

        Get
            Return CType(MyBase.Item(index), FIRejectionItem)
        End Get

    End Property

#End Region

End Class
