' Gives typed access to a BusinessObjectCollection of MemberOtherInfo objects. Item DirectCasts on
' read and passes writes to the base indexer unchanged.
Imports DRALENIA.BPDS

Public Class MemberOtherInfos : Inherits BusinessObjectCollection

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
    End Sub

#Region " Shadowed Item Property "

    Public Shadows Property Item(ByVal index As Integer) As WIC.Participant.MemberOtherInfo
        Get
            Return DirectCast(MyBase.Item(index), WIC.Participant.MemberOtherInfo)
        End Get
        Set(ByVal Value As WIC.Participant.MemberOtherInfo)
            MyBase.Item(index) = Value
        End Set
    End Property

#End Region

End Class
