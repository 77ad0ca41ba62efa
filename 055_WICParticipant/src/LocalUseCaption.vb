' Defines LocalUseCaption, a UseCaption that assigns the LocalUseCaptionMapping layout before the
' base initialisation runs, and LocalUseCaptions, a collection whose shadowed indexer casts items
' to LocalUseCaption.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Imports DRALENIA.BPDS.Collections
Imports DRALENIA.BPDS.DataAccess

Public Class LocalUseCaptions
    Inherits BusinessObjectCollection

    Default Public Shadows Property Item(ByVal index As Integer) As LocalUseCaption
        Get
            Return CType(MyBase.Item(index), LocalUseCaption)
        End Get
        Set(ByVal Value As LocalUseCaption)
            MyBase.Item(index) = Value
        End Set
    End Property

End Class

Public Class LocalUseCaption
    Inherits UseCaption

    Public Sub New()
        MyBase.New()
    End Sub

    Protected Overrides Sub InitObject()

        ' Assigned before MyBase.InitObject, so the base setup runs with this layout already in
        ' place.
        FieldMappings = WIC.Participant.Mapping.LocalUseCaptionMapping.GetMappings()

        MyBase.InitObject()

    End Sub

    Public Overrides Sub Verify()

    End Sub
End Class
