''' <summary>
''' Typed collection of PriorityPerWicStatusItem. There is no lookup by status here, so callers scan
''' by index.
''' </summary>
Public Class PriorityPerWicStatusItems
    Inherits DRALENIA.BPDS.BusinessObjectCollection

#Region "Properties"

    ''' <summary>
    ''' Used for indexing the PriorityPerWicStatusItems collection
    ''' </summary>
    ''' <param name="index"></param>
    ''' <value>PriorityPerWicStatusItem object</value>
    ''' <returns>PriorityPerWicStatusItem object</returns>
    ''' <remarks></remarks>
    Default Public Overloads Property Item(ByVal index As Integer) As PriorityPerWicStatusItem
        Get
            ' CType throws InvalidCastException if the stored element is another type.
            Return CType(MyBase.Item(index), PriorityPerWicStatusItem)
        End Get
        Set(ByVal Value As PriorityPerWicStatusItem)
            MyBase.Item(index) = Value
        End Set
    End Property

#End Region

End Class
