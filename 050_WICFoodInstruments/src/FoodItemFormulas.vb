' Typed collection of FoodItemFormula records, with a lookup that returns the formula for a given
' food item.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Imports DRALENIA.BPDS.DataAccess

Public Class FoodItemFormulas
    Inherits BusinessObjectCollection

    Default Public Overloads ReadOnly Property Item(ByVal index As Int32) As FoodItemFormula
        Get
            Return CType(MyBase.Item(index), FoodItemFormula)
        End Get
    End Property

    ''' <summary>
    ''' Runs a base-class search filtered on FoodItemId equal to the given id and returns the first
    ''' match, or Nothing when none is found. If several rows match, only the first in the search
    ''' result is returned.
    ''' </summary>
    Public Shadows Function GetFoodItemFormula(ByVal foodItemId As Int32) As FoodItemFormula

        Dim foodItemsFormulas As New FoodItemFormulas()
        Dim searchFilters As New Filters()

        searchFilters.Add(New Filter("FoodItemId", OperatorType.Equal, foodItemId), ComparerType.And)


        foodItemsFormulas = CType(MyBase.Search(searchFilters), FoodItemFormulas)

        If foodItemsFormulas.Count > 0 Then
            Return foodItemsFormulas(0)
        End If

        Return Nothing
    End Function
End Class
