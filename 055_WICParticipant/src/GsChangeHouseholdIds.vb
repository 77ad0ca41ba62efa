''' <summary>
''' Gs change household id collection
''' </summary>
Public Class GsChangeHouseholdIds : Inherits DRALENIA.BPDS.BusinessObjectCollection

#Region " Properties "
    ''' <summary>
    ''' Hides the base indexer so callers get GsChangeHouseholdId; DirectCast throws
    ''' InvalidCastException for an entry of any other type.
    ''' </summary>
    Default Public Shadows Property Item(ByVal index As Integer) As GsChangeHouseholdId
        Get
            Return DirectCast(MyBase.Item(index), GsChangeHouseholdId)
        End Get
        Set(ByVal value As GsChangeHouseholdId)
            MyBase.Item(index) = value
        End Set
    End Property

#End Region

End Class
