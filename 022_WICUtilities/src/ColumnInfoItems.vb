' Gives the base business-object collection a typed indexer that casts each stored item to
' ColumnInfo.
Imports Microsoft.VisualBasic

Public Class ColumnInfoItems
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    Public Overloads Default ReadOnly Property Item(ByVal index As Integer) As ColumnInfo
        Get
            Return DirectCast(MyBase.Item(index), ColumnInfo)
        End Get
    End Property
End Class
