' TerminationNoticeListItems is a collection whose Item property casts each stored element to
' TerminationNoticeListItem with CType.
Imports WIC.Common

Public Class TerminationNoticeListItems
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    Public Shadows Property Item(ByVal index As Int32) As TerminationNoticeListItem
        Get
            Return CType(MyBase.Item(index), TerminationNoticeListItem)
        End Get
        Set(ByVal Value As TerminationNoticeListItem)
            MyBase.Item(index) = Value
        End Set
    End Property

End Class
