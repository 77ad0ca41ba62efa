Imports DRALENIA.BPDS.DataAccess
Public Class FoodItems
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    Private mFoodItemList As Dictionary(Of Integer, FoodItem)

    Default Public Overloads ReadOnly Property Item(ByVal index As Integer) As FoodItem
        Get
            Return CType(MyBase.Item(index), FoodItem)
        End Get
    End Property

    ''' <summary>
    ''' Only the dictionary is searched, so items added after FillDictionaryList are not found. An
    ''' unknown id returns Nothing.
    ''' </summary>
    Public Function GetFoodItem(ByVal foodItemId As Integer) As FoodItem
        'Search the collection of food items using a dictionary which consists of key value pairs.
        If mFoodItemList IsNot Nothing AndAlso mFoodItemList.ContainsKey(foodItemId) Then
            Return mFoodItemList(foodItemId)
        Else
            Return Nothing
        End If
    End Function

    'Moving items to a dictionary collection which would have key ,value pair which is the ID 
    Public Sub FillDictionaryList()
        ' Dictionary.Add throws ArgumentException on a duplicate FoodItemId. Calling this twice
        ' over the same items also throws.
        Dim lfoodItemData As FoodItem

        For Each lfoodItemData In Me
            mFoodItemList.Add(lfoodItemData.FoodItemId, lfoodItemData)
        Next
    End Sub

    Public Sub New()
        mFoodItemList = New Dictionary(Of Integer, FoodItem)()
    End Sub
End Class
