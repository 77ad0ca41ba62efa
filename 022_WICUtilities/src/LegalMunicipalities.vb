' Typed collection whose indexer casts each base item to LegalMunicipality; items of another type
' throw when read.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess

Public Class LegalMunicipalities
    Inherits BusinessObjectCollection
       
        Default Readonly Property Item(ByVal index As Integer) As LegalMunicipality
            Get
            Return CType(MyBase.Item(index), LegalMunicipality)
            End Get
        End Property
        
    End Class
