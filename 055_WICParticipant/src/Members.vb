Imports DRALENIA.BPDS

''' <summary>
''' Holds the Member information to be displayed which is selected from a list of members
''' </summary>
Public Class Members : Inherits BusinessObjectCollection
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
    End Sub

#Region " Shadowed Item Property "
    Default Public Shadows Property Item(ByVal index As Integer) As Member
        Get
            Return DirectCast(MyBase.Item(index), Member)
        End Get
        Set(ByVal Value As Member)
            MyBase.Item(index) = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns a new List holding the same elements in the same order; adding to or removing
    ''' from that list leaves this collection unchanged. An element that is not a Member raises
    ''' InvalidCastException during ToList. An empty collection gives an empty list.
    ''' </summary>
    Public Function ToTypedList() As List(Of WIC.Participant.Member)
        Dim typedList As New List(Of WIC.Participant.Member)
        typedList = Me.Cast(Of WIC.Participant.Member).ToList()
        Return typedList
    End Function

#End Region

End Class
