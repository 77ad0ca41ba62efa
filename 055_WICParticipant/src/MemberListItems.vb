Imports DRALENIA.BPDS
Imports WIC.Participant.Mapping

''' <summary>
''' A collection that holds a list member information selected from the member.
''' </summary>
Public Class MemberListItems : Inherits BusinessObjectCollection

#Region " Constructor "
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
    End Sub
#End Region

#Region " Property "
    ''' <summary>
    ''' This is a typed view over the base list. DirectCast throws InvalidCastException for an
    ''' element that is not a MemberListItem, and a base-class reference reaches the untyped
    ''' Item.
    ''' </summary>
    Public Shadows Property Item(ByVal index As Integer) As MemberListItem
        Get
            Return DirectCast(MyBase.Item(index), MemberListItem)
        End Get
        Set(ByVal Value As MemberListItem)
            MyBase.Item(index) = Value
        End Set
    End Property
#End Region

#Region "public Method"
#End Region

End Class
