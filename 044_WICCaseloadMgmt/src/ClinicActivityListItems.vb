''' <summary>
''' Typed collection of ClinicActivityListItem objects; its indexer casts each stored element back
''' to that type.
''' </summary>
Public Class ClinicActivityListItems
    Inherits DRALENIA.BPDS.BusinessObjectCollection
#Region "Public Methods"

    Default Public Shadows ReadOnly Property Item(ByVal index As Integer) As ClinicActivityListItem
        Get
            Return CType(MyBase.Item(index), ClinicActivityListItem)
        End Get
    End Property

#End Region

End Class
