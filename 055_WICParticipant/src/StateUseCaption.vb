' StateUseCaption reuses UseCaption but binds StateUseCaptionMapping. StateUseCaptions is a typed
' collection that can sort its items ascending by the Sort1 property.
Imports System
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Participant.Mapping

Public Class StateUseCaption
    Inherits UseCaption

    Public Sub New()

    End Sub

    Protected Overrides Sub InitObject()
        FieldMappings = StateUseCaptionMapping.GetMappings()
        ' The mapping is assigned first, so the base InitObject finds it already in place when it
        ' runs.
        MyBase.InitObject()
    End Sub

    Public Overrides Sub Verify()

    End Sub

End Class

Public Class StateUseCaptions
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    Public Shadows Property Item(ByVal index As Int32) As StateUseCaption
        Get
            Return CType(MyBase.Item(index), StateUseCaption)
        End Get
        Set(ByVal Value As StateUseCaption)
            MyBase.Item(index) = Value
        End Set
    End Property

    Public ReadOnly Property Sort1FieldName() As String
        Get
            Dim caption As New StateUseCaption
            ' The lambda refers to caption.Sort1 rather than a string literal, so renaming Sort1
            ' fails compilation here; a new StateUseCaption is built on every read.
            Return WIC.Common.Utilities.GetPropertyName(Function() caption.Sort1)
        End Get
    End Property

    Public Sub SortBySortField1()
        Sort(Sort1FieldName, SortDirection.Ascending)
    End Sub

End Class
