' Gives typed access to a BusinessObjectCollection of MemberAddressInfoListItem objects. Item
' DirectCasts each stored element on read and passes writes straight to the base indexer.
Imports DRALENIA.BPDS

Public Class MemberAddressInfoListItems : Inherits BusinessObjectCollection

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
    End Sub

#Region " Shadowed Item Property "

    Public Shadows Property Item(ByVal index As Integer) As WIC.Participant.MemberAddressInfoListItem
        Get
            Return DirectCast(MyBase.Item(index), WIC.Participant.MemberAddressInfoListItem)
        End Get
        Set(ByVal Value As WIC.Participant.MemberAddressInfoListItem)
            MyBase.Item(index) = Value
        End Set
    End Property

#End Region

End Class
