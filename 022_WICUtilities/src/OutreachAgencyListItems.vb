' Typed collection of OutreachAgencyListItem rows; the default indexer returns the base item at
' index as that type.
Imports DRALENIA.BPDS.Base
Public Class OutreachAgencyListItems
    Inherits DRALENIA.BPDS.BusinessObjectCollection

#Region "Indexors"

    Default Public Overloads ReadOnly Property Item(ByVal index As Integer) As OutreachAgencyListItem
        Get
            Return CType(MyBase.Item(index), Object)
        End Get
    End Property

#End Region

End Class
