' Keeps a flat list of rows built from a woman and her infants, with one row for each infant and
' the woman's details repeated on every row. A woman with no infants still gets a single row that
' has no infant fields set. UpdateWomanAndInfants removes every row whose NonWicWomanId matches
' the woman, then rebuilds her rows through AddNewWomanAndInfants. Both public methods leave the
' list sorted ascending by NonWicWomanId.
Option Strict On
Option Explicit On


Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess

Public Class NonWicWomanInfantListItems
    Inherits BusinessObjectCollection

    Default Public Overloads ReadOnly Property Item(ByVal Index As Integer) As NonWicWomanInfantListItem
        Get
            ' CType throws if the stored item is not a NonWicWomanInfantListItem.
            Return CType(MyBase.Item(Index), NonWicWomanInfantListItem)
        End Get
    End Property

    Public Sub UpdateWomanAndInfants(ByVal nonWicWomanInfantInfo As NonWicWomanInfantInfo)
        ' delete the woman and her infants
        For i As Integer = Count - 1 To 0 Step -1
            If Item(i).NonWicWomanId = nonWicWomanInfantInfo.Woman.NonWicWomanId Then
                Delete(i)
            End If
        Next i

        AddNewWomanAndInfants(nonWicWomanInfantInfo)
        Sort("NonWicWomanId", SortDirection.Ascending)
    End Sub

    Public Sub AddNewWomanAndInfants(ByVal nonWicWomanInfantInfo As NonWicWomanInfantInfo)
        ' Without this branch, a woman with no infants would disappear from the list entirely.
        If nonWicWomanInfantInfo.Infants.Count = 0 Then
            Add(GetNonWicWomanInfantListItem(nonWicWomanInfantInfo.Woman))
        Else
            For Each infant As NonWicInfant In nonWicWomanInfantInfo.Infants
                Add(GetNonWicWomanInfantListItem(nonWicWomanInfantInfo.Woman, infant))
            Next
        End If

        Sort("NonWicWomanId", SortDirection.Ascending)
    End Sub

    Private Function GetNonWicWomanInfantListItem(ByVal woman As NonWicWoman) As NonWicWomanInfantListItem
        Dim nonWicWomanInfantListItem As New NonWicWomanInfantListItem

        nonWicWomanInfantListItem.NonWicWomanId = woman.NonWicWomanId
        nonWicWomanInfantListItem.FirstName = woman.FirstName
        nonWicWomanInfantListItem.LastName = woman.LastName
        nonWicWomanInfantListItem.MiddleInitial = woman.MiddleInitial
        nonWicWomanInfantListItem.Address = woman.Address
        nonWicWomanInfantListItem.City = woman.City
        nonWicWomanInfantListItem.State = woman.State
        nonWicWomanInfantListItem.Telephone = woman.Telephone
        nonWicWomanInfantListItem.ZipCode = woman.ZipCode

        Return nonWicWomanInfantListItem

    End Function

    Private Function GetNonWicWomanInfantListItem(ByVal woman As NonWicWoman, ByVal infant As NonWicInfant) As NonWicWomanInfantListItem
        ' Starting from the woman-only row keeps the woman's fields identical on every infant row.
        Dim nonWicWomanInfantListItem As NonWicWomanInfantListItem = GetNonWicWomanInfantListItem(woman)

        nonWicWomanInfantListItem.InfantDOB = infant.DateOfBirth
        nonWicWomanInfantListItem.InfantFirstName = infant.FirstName
        nonWicWomanInfantListItem.InfantLastName = infant.LastName
        nonWicWomanInfantListItem.InfantMiddleInitial = infant.MiddleInitial

        Return nonWicWomanInfantListItem
    End Function

End Class
