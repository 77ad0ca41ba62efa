' Wraps a BusinessObjectCollection so that its elements come back as MemberImageItem. Item is
' declared Default, so callers can write items(i) and get the element through a DirectCast.
Imports DRALENIA.BPDS

<Serializable()> _
Public Class MemberImageItems : Inherits BusinessObjectCollection

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
    End Sub

#Region " Shadowed Item Property "

    Default Public Shadows Property Item(ByVal index As Integer) As WIC.Participant.MemberImageItem
        Get
            Return DirectCast(MyBase.Item(index), WIC.Participant.MemberImageItem)
        End Get
        Set(ByVal Value As WIC.Participant.MemberImageItem)
            MyBase.Item(index) = Value
        End Set
    End Property

#End Region

End Class
