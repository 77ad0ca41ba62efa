' Typed indexer over a BPDS collection; reading casts the stored entry to
' CertificationDueDetailLabelItem, which throws if it holds another type.
Option Explicit On
Option Strict On

Public Class CertificationDueDetailLabelListItems
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    Public Shadows Default Property Item(ByVal index As Integer) As CertificationDueDetailLabelItem
        Get
            Return CType(MyBase.Item(index), CertificationDueDetailLabelItem)
        End Get
        Set(ByVal Value As CertificationDueDetailLabelItem)
            MyBase.Item(index) = Value
        End Set
    End Property

End Class
