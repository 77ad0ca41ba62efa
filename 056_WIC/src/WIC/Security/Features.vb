' Typed collection of Feature objects that can return a copy ordered by group description, and by
' feature description inside each group.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess

Namespace WIC.Security
    Public Class Features : Inherits BusinessObjectCollection

        Public Default Overloads ReadOnly Property Item(ByVal index As Integer) As Feature
            Get
                Return CType(MyBase.Item(index), Feature)
            End Get
        End Property

        Public Function SortByGroupAndName() As Features

            Dim objItem As Feature
            Dim objFilters As Filters
            Dim objItemsByGroup, objItems As Features
            Dim strFeatureGroup As String

            objItems = New Features()
            objFilters = New Filters()
            strFeatureGroup = String.Empty

            ' First sort by FeatureGroupDescription and then FeatureDescription. That will sort the Items by (SortGroupAndName)
            Me.Sort("FeatureGroupDescription", SortDirection.Ascending)

            For Each objItem In Me

                ' A new group is detected by a change from the previous item's FeatureGroup, so
                ' items of one group must be adjacent after the description sort. Each group is
                ' searched, sorted by FeatureDescription and appended once. Leading items with an
                ' empty FeatureGroup match the empty starting value and are skipped.
                If strFeatureGroup <> objItem.FeatureGroup Then

                    objFilters.Add(New Filter("FeatureGroup", OperatorType.Equal, objItem.FeatureGroup), ComparerType.And)
                    objItemsByGroup = CType(Search(objFilters), Features)
                    objItemsByGroup.Sort("FeatureDescription", SortDirection.Ascending)
                    objItems.AddRange(objItemsByGroup)
                    strFeatureGroup = objItem.FeatureGroup
                    objFilters.Clear()

                End If

            Next objItem

            Return objItems

        End Function

    End Class
End Namespace
