''' <summary>
''' Goal contact collection
''' </summary>
Public Class GoalContacts : Inherits DRALENIA.BPDS.BusinessObjectCollection

#Region " Properties "
    Default Public Shadows Property Item(ByVal index As Integer) As GoalContact
        Get
            Return DirectCast(MyBase.Item(index), GoalContact)
        End Get
        Set(ByVal value As GoalContact)
            MyBase.Item(index) = value
        End Set
    End Property

#End Region

#Region " Utilities "
    ''' <summary>
    ''' Get the lastest goal contacts for the most recent certification
    ''' </summary>
    ''' <param name="certStartDate">participant certification start date</param>
    ''' <returns>goal contact object (If no goal contacts, return nothing)</returns>
    Public Function GetRecentGoalContactForCertification(ByVal certStartDate As Date) As GoalContact
        ' Returns Nothing both for an empty collection and when no contact has the given
        ' certification start date.
        Dim goalContact As GoalContact

        If (Count > 0) Then
            'Sort descendingly
            Sort("ContactDate", DRALENIA.BPDS.DataAccess.SortDirection.Descending)

            ' Sorted newest first, so the first match is the latest contact for that
            ' certification.
            For Each goalContact In Me
                ' Dates are compared in full, so a time part on either value prevents a match.
                If (certStartDate = goalContact.CertStartDate) Then
                    'Found the goal contact that has the same certification date as the participant's
                    Return goalContact
                End If
            Next
            Return Nothing
        Else
            Return Nothing
        End If
    End Function
#End Region
End Class
