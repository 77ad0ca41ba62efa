' Defines LocalUseCode, a UseCode whose InitObject assigns the LocalUseCodeMapping layout and then
' runs the base initialisation, along with LocalUseCodes, a collection with an indexer typed to
' LocalUseCode.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Imports DRALENIA.BPDS.Collections
Imports DRALENIA.BPDS.DataAccess

Public Class LocalUseCodes
    Inherits BusinessObjectCollection

    Default Public Shadows Property Item(ByVal index As Integer) As LocalUseCode
        Get
            Return CType(MyBase.Item(index), LocalUseCode)
        End Get
        Set(ByVal Value As LocalUseCode)
            MyBase.Item(index) = Value
        End Set
    End Property

End Class

Public Class LocalUseCode
    Inherits UseCode

    Public Sub New()
        MyBase.New()
    End Sub

    Protected Overrides Sub InitObject()

        ' Set first, so the base InitObject finds this mapping already assigned.
        FieldMappings = WIC.Participant.Mapping.LocalUseCodeMapping.GetMappings()

        MyBase.InitObject()

    End Sub

End Class
