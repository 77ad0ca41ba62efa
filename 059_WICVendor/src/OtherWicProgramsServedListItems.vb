''' <summary>
''' Typed collection of OtherWicProgramsServedListItem with a casting indexer and ContainItems.
''' ContainItems scans the items in order and stops at the first whose integer OtherProgramId equals
''' the string argument after VB's numeric conversion, so "7" matches 7; an empty collection returns
''' False.
''' </summary>
Public Class OtherWicProgramsServedListItems
    Inherits DRALENIA.BPDS.BusinessObjectCollection
    Default Public Overloads Property Item(ByVal index As Integer) As OtherWicProgramsServedListItem
        Get
            Return CType(MyBase.Item(index), OtherWicProgramsServedListItem)
        End Get
        Set(ByVal Value As OtherWicProgramsServedListItem)
            MyBase.Item(index) = Value
        End Set
    End Property

    Public Function ContainItems(ByVal otherWicProgramId As String) As Boolean
        Dim result As Boolean = False
        For Each otherWIC As OtherWicProgramsServedListItem In Me
            If otherWIC.OtherProgramId = otherWicProgramId Then
                result = True
                Exit For
            End If
        Next
        Return result
    End Function
End Class
