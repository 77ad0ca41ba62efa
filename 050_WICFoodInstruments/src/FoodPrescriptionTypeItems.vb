' Typed collection of prescription type items; its indexer casts each element to
' FoodPrescriptionTypeItem.
Imports DRALENIA.BPDS

Public Class FoodPrescriptionTypeItems
    Inherits BusinessObjectCollection

    Default Public Shadows ReadOnly Property Item(ByVal index As Integer) As FoodPrescriptionTypeItem
        Get
            Return DirectCast(MyBase.Item(index), FoodPrescriptionTypeItem)
        End Get
    End Property

End Class
