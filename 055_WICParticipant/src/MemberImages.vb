' Exposes a BusinessObjectCollection of MemberImage objects through a shadowed Item. Item
' DirectCasts each element on read, so an element of another type raises InvalidCastException, and
' it stores writes through the base indexer.
Imports DRALENIA.BPDS
Imports WIC.Participant.Mapping



<Serializable()> _
Public Class MemberImages : Inherits BusinessObjectCollection

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
    End Sub

#Region " Shadowed Item Property "

    Public Shadows Property Item(ByVal index As Integer) As WIC.Participant.MemberImage
        Get
            Return DirectCast(MyBase.Item(index), WIC.Participant.MemberImage)
        End Get
        Set(ByVal Value As WIC.Participant.MemberImage)
            MyBase.Item(index) = Value
        End Set
    End Property

#End Region

End Class
