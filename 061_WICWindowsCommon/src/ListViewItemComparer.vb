''' <summary>
''' Sorts ListView items by the text of one column (0 is the item's own text), ascending unless
''' told otherwise. Items without that column sort as empty text; the comparison ignores case.
''' Set as a ListView's ListViewItemSorter.
''' </summary>
Public Class ListViewItemComparer
    Implements IComparer

    Private ReadOnly mColumn As Integer
    Private ReadOnly mOrder As SortOrder

    Public Sub New()
        Me.New(0, SortOrder.Ascending)
    End Sub

    Public Sub New(ByVal column As Integer)
        Me.New(column, SortOrder.Ascending)
    End Sub

    Public Sub New(ByVal column As Integer, ByVal order As SortOrder)
        mColumn = column
        mOrder = order
    End Sub

    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
        Dim result As Integer = String.Compare(ColumnText(x), ColumnText(y), StringComparison.CurrentCultureIgnoreCase)
        If mOrder = SortOrder.Descending Then result = -result
        Return result
    End Function

    Private Function ColumnText(ByVal item As Object) As String
        Dim listItem As ListViewItem = TryCast(item, ListViewItem)
        If listItem Is Nothing OrElse mColumn < 0 OrElse mColumn >= listItem.SubItems.Count Then Return String.Empty
        Return listItem.SubItems(mColumn).Text
    End Function

End Class
