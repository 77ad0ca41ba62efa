' Typed collection whose indexer casts each base item to LocalMunicipality; any other item type
' throws when read.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess

Public Class LocalMunicipalities
    Inherits BusinessObjectCollection

    Default Readonly Property Item(ByVal index As Integer) As LocalMunicipality
        Get
            Return CType(MyBase.Item(index), LocalMunicipality)
        End Get
    End Property

End Class
