''' <summary>
''' A collection of <see cref="MigrantReportListItem"/> objects.
''' </summary>
Public Class MigrantReportListItems
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    ''' <summary>
    ''' Creates a new <see cref="MigrantReportListItems"/>.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Gets the <see cref="MigrantReportListItem"/> at 
    ''' the specified location.
    ''' </summary>
    Public Default Overloads ReadOnly Property Item(ByVal index As Integer) As MigrantReportListItem
        Get
            Return CType(MyBase.Item(index), MigrantReportListItem)
        End Get
    End Property
End Class
