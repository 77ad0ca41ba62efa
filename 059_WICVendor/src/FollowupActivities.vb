' Typed collection of FollowupActivity objects, with a lookup by id and a shared method that
' compares two collections element by element.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Vendor.Mapping

Public Class FollowupActivities
    Inherits BusinessObjectCollection

    Public Shadows Default Property Item(ByVal Index As Integer) As FollowupActivity
        Get
            Return CType(MyBase.Item(Index), FollowupActivity)
        End Get
        Set(ByVal Value As FollowupActivity)
            MyBase.Item(Index) = Value
        End Set
    End Property

    ''' <summary>
    ''' Scans the collection in its current order and returns the first activity whose
    ''' FollowUpActivityId equals ID, or Nothing when none matches or the collection is empty.
    ''' </summary>
    Public Function GetFollowupByID(ByVal ID As Integer) As FollowupActivity
        Dim FA As FollowupActivity

        For Each FA In Me
            If FA.FollowUpActivityId = ID Then
                Return FA
            End If
        Next

        Return Nothing
    End Function

    ''' <summary>
    ''' Returns False at once when the counts differ. Otherwise both collections are sorted by "ID"
    ''' ascending, so ids {3,1} and {1,3} both become [1,3] and are then compared pairwise with
    ''' Occurence.IsSame. Neither argument may be Nothing, because Count is read first.
    ''' </summary>
    Shared Function IsSame(ByVal FAs1 As FollowupActivities, ByVal FAs2 As FollowupActivities) As Boolean
        If FAs1.Count <> FAs2.Count Then Return False
        FAs1.Sort("ID", SortDirection.Ascending)
        FAs2.Sort("ID", SortDirection.Ascending)

        Dim i As Integer
        For i = 0 To FAs1.Count - 1
            If Not Occurence.IsSame(FAs1(i), FAs2(i)) Then Return False
        Next

        Return True
    End Function
End Class
