' Searches stored grocery lists. It builds a filter set from the caller's criteria and passes it
' to DBHelper.Search, together with the GroceryList mappings and an empty GroceryLists collection
' for it to fill. The identifier criteria exclude each other: only the first non-empty one of
' household ID, grocery list ID or state WIC ID becomes a filter. The name fields are used only
' when all three identifiers are empty. Afterwards the shared connection is closed, unless a
' transaction is open, in which case it stays open for the caller.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS
Imports WIC.Common

Public Class GroceryListManager
    Inherits BusinessManagerBase

#Region "Public Methodx"

    Public Function Search(ByVal HouseHoldID As String, ByVal GroceryListID As String, ByVal StateWicID As String, ByVal ParticipantLastName As String, ByVal ParticipantFirstName As String, ByVal ParticipantMI As String) As GroceryLists

        Dim results As New GroceryLists
        Dim searchFilters As Filters
        searchFilters = New Filters

        Try

#Region "CR238 Food Package List Table Changes"
            '' 1 is and
            If HouseHoldID <> "" Then
                ' Example: HouseHoldID "12" with LastName "Sm" produces only the filter
                ' HouseHoldID = 12, and the name is ignored.
                searchFilters.Add(New Filter("HouseHoldID", OperatorType.Equal, HouseHoldID), ComparerType.[And])
            ElseIf GroceryListID <> "" Then
                ' The grocery list ID is matched against the SerialNo column.
                searchFilters.Add(New Filter("SerialNo", OperatorType.Equal, GroceryListID), ComparerType.[And])
            ElseIf StateWicID <> "" Then
                searchFilters.Add(New Filter("StateWicId", OperatorType.Equal, StateWicID), ComparerType.[And])
            Else
                ' The name filters are joined with And, so any mix of last name, first name and
                ' middle initial narrows the search.
                If ParticipantLastName <> "" Then
                    ' A '%' is appended, so "Sm" becomes "Sm%" for the StartsWith operator; the
                    ' first name is treated the same way.
                    searchFilters.Add(New Filter("LastName", OperatorType.StartsWith, ParticipantLastName & "%"), ComparerType.[And])
                End If
                If ParticipantFirstName <> "" Then
                    searchFilters.Add(New Filter("FirstName", OperatorType.StartsWith, ParticipantFirstName & "%"), ComparerType.[And])
                End If
                If ParticipantMI <> "" Then
                    searchFilters.Add(New Filter("MiddleInitial", OperatorType.Equal, ParticipantMI), ComparerType.[And])
                End If
            End If


            DBHelper.Search(GroceryListMapping.GetMappings(), results, searchFilters)
            ' cr218 object mapping is changed, no change is needed for cr238 

#End Region

        Catch ex As Exception

            Throw ex
        Finally
            searchFilters = Nothing
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try

        Return results
    End Function
#End Region

#Region "Not used methods"
#Region "Overridden methods"
    Public Overrides Sub Verify()
    End Sub


#End Region
#End Region

End Class
