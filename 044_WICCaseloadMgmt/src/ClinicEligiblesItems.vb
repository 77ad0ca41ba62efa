''' <summary>
''' Typed collection of ClinicEligiblesItem objects; the indexer casts each stored element back to
''' that type.
''' </summary>
Public Class ClinicEligiblesItems
    Inherits DRALENIA.BPDS.BusinessObjectCollection
#Region "Public Methods"

    Default Public Shadows ReadOnly Property Item(ByVal index As Integer) As ClinicEligiblesItem
        Get
            Return CType(MyBase.Item(index), ClinicEligiblesItem)
        End Get
    End Property

#End Region

End Class
