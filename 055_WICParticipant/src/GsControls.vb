''' <summary>
''' Gs control collection
''' </summary>
Public Class GsControls : Inherits DRALENIA.BPDS.BusinessObjectCollection

#Region " Properties "
    ''' <summary>
    ''' Hides the base indexer to return GsControl; DirectCast throws InvalidCastException if an
    ''' entry is some other type.
    ''' </summary>
    Default Public Shadows Property Item(ByVal index As Integer) As GsControl
        Get
            Return DirectCast(MyBase.Item(index), GsControl)
        End Get
        Set(ByVal value As GsControl)
            MyBase.Item(index) = value
        End Set
    End Property

#End Region

End Class
