' Describes one topic recorded on a BF counselor contact, holding the topic description plus the
' ids of the contact and the topic, together with a typed collection that returns stored objects
' as this item type.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Imports DRALENIA.BPDS.DataAccess
Imports BPDS.Com.SDC.Common

Public Class ContactTopicListItem
    Inherits BFCounselorContactBase

    ''' <summary>
    ''' Nothing in this class initialises these fields, so until they are assigned the description
    ''' reads as Nothing and both ids read as 0, unlike the items that reset strings to empty text.
    ''' </summary>
    Private mTopicDescription As String
    Private mBFCounselorContactID As Integer
    Private mBFContactTopicID As Integer

    Public Property TopicDescription() As String
        Get
            Return mTopicDescription
        End Get
        Set(ByVal Value As String)
            mTopicDescription = Value
        End Set
    End Property
    Public Property BFContactTopicId() As Integer
        Get
            Return mBFContactTopicID
        End Get
        Set(ByVal Value As Integer)
            mBFContactTopicID = Value
        End Set
    End Property

    Public Property BFCounselorContactID() As Integer
        Get
            Return mBFCounselorContactID
        End Get
        Set(ByVal Value As Integer)
            mBFCounselorContactID = Value
        End Set
    End Property
End Class 'ContactTopicListItem

Public Class ContactTopicListItems
    Inherits BusinessObjectCollection
    Public Overloads Default ReadOnly Property Item(ByVal index As Integer) _
        As ContactTopicListItem
        Get
            ' CType throws InvalidCastException when the stored object is not a
            ' ContactTopicListItem.
            Return CType(MyBase.Item(index), ContactTopicListItem)
        End Get
    End Property

End Class 'ContactTopicListItems
