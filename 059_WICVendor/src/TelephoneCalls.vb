' Wraps the base business-object collection so that indexing reads and writes items typed as
' TelephoneCall.
Imports DRALENIA.BPDS

Public Class TelephoneCalls

    Inherits BusinessObjectCollection

    Default Public Shadows Property Item(ByVal index As Integer) As TelephoneCall
        Get
            ' CType throws InvalidCastException if the stored item is not a TelephoneCall.
            Return CType(MyBase.Item(index), TelephoneCall)
        End Get
        Set(ByVal value As TelephoneCall)
            MyBase.Item(index) = value
        End Set
    End Property

End Class
