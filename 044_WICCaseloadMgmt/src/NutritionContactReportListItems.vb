Public Class NutritionContactReportListItems
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    ''' <summary>
    ''' Creates a new <see cref="NutritionContactReportListItems"/>.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Gets the <see cref="NutritionContactReportListItem"/> at 
    ''' the specified location.
    ''' </summary>
    Public Default Overloads ReadOnly Property Item(ByVal index As Integer) As NutritionContactReportListItem
        Get
            ' CType only casts the stored element, so an element of another type makes this throw
            ' InvalidCastException.
            Return CType(MyBase.Item(index), NutritionContactReportListItem)
        End Get
    End Property
End Class
