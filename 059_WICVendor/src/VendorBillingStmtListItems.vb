' Typed indexer over the base business-object collection: reads DirectCast each stored item to
' VendorBillingStmtListItem, and writes store the value unchanged.
Imports DRALENIA.BPDS.Base

Public Class VendorBillingStmtListItems
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    Default Public Overloads Property Item(ByVal index As Int32) As VendorBillingStmtListItem
        Get
            Return DirectCast(MyBase.Item(index), VendorBillingStmtListItem)
        End Get
        Set(ByVal value As VendorBillingStmtListItem)
            MyBase.Item(index) = value
        End Set
    End Property

End Class
