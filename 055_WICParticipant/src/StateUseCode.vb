' StateUseCode reuses UseCode with StateUseCodeMapping, and StateUseCodes is its typed collection.
Imports System
Imports WIC.Participant.Mapping

Public Class StateUseCode
    Inherits UseCode

    Public Sub New()

    End Sub

    Protected Overrides Sub InitObject()
        FieldMappings = StateUseCodeMapping.GetMappings()
        ' The mapping is set before the base InitObject runs, so the base finds it already in
        ' place.
        MyBase.InitObject()
    End Sub

    Public Overrides Sub Verify()

    End Sub

End Class

Public Class StateUseCodes
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    Public Shadows Property Item(ByVal index As Int32) As StateUseCode
        Get
            Return CType(MyBase.Item(index), StateUseCode)
        End Get
        Set(ByVal Value As StateUseCode)
            MyBase.Item(index) = Value
        End Set
    End Property

End Class
