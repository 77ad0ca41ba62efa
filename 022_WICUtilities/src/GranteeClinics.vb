' Typed collection whose indexer casts base items to GranteeClinic; any other item type throws on
' access.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess

Public Class GranteeClinics
    Inherits BusinessObjectCollection


    Default Readonly Property Item(ByVal index As Integer) As GranteeClinic
        Get
            Return CType(MyBase.Item(index), GranteeClinic)
        End Get
    End Property

End Class
