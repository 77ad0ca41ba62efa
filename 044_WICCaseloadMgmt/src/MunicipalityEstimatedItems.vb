''' <summary>
''' A collection of <see cref="MunicipalityEstimatedItem"/> objects.
''' </summary>
Public Class MunicipalityEstimatedItems
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    ''' <summary>
    ''' Creates a new <see cref="MunicipalityEstimatedItems"/>.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Gets the <see cref="MunicipalityEstimatedItem"/> at 
    ''' the specified location.
    ''' </summary>
    Public Default Overloads ReadOnly Property Item(ByVal index As Integer) As MunicipalityEstimatedItem
        Get
            Return CType(MyBase.Item(index), MunicipalityEstimatedItem)
        End Get
    End Property
End Class
