' Answers food reference questions from the local cache tables: whether an item is a formula or
' inactive, its description, its formula record, the current default item for a status, age and
' base category, and category descriptions. Every table is read through one shared
' LocalReferenceData instance created on first use. Food items, formulas, default items and base
' categories are each loaded once into a private collection and kept for the life of the FoodInfo
' object, so the same instance does not see later changes to the cache. Age categories are queried
' afresh on every call. The public predicates and FoodItemDescription all go through GetFoodItem,
' and HasDefaultFoodItemId wraps the private default-item search.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Utility
Imports WIC.Common
Imports WIC.Common.Mapping
Imports WIC.Common.Enums.FormatsEnum
Imports WIC.FoodInstruments.Mapping
Imports System.Math

Public Class FoodInfo
    Private mFoodItemFormulas As FoodItemFormulas
    Private mFoodItems As FoodItems
    Private mDefaultFoodItems As DefaultFoodItems
    Private mBaseFoodCategories As BaseFoodCategories

    ''' <summary>
    ''' Starts as Nothing and is filled by the property below, so no cache reader is built until
    ''' some lookup needs one.
    ''' </summary>
    Private mLocalReferenceData As WIC.LocalCache.LocalReferenceData = Nothing
    ''' <summary>
    ''' Creates the reader on first access and returns that same instance afterwards, so every table
    ''' load in this object shares one reader.
    ''' </summary>
    Private ReadOnly Property CurrentLocalReferenceData() As WIC.LocalCache.LocalReferenceData
        Get
            If IsNothing(mLocalReferenceData) Then
                mLocalReferenceData = New WIC.LocalCache.LocalReferenceData()
            End If
            Return mLocalReferenceData
        End Get
    End Property

    ''' <summary>
    ''' Returns False both for an unknown id and for an item in any other base category. An id of 0
    ''' also gives False, because GetFoodItem maps 0 to Nothing.
    ''' </summary>
    Public Function FoodItemIsFormula(foodItemId As Integer) As Boolean
        Dim item As FoodItem = GetFoodItem(foodItemId)

        If (item Is Nothing) OrElse
            (item.BaseFoodCategoryId <> Enums.BaseFoodCategory.Formula) Then
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' A missing item counts as inactive, so callers treat an id with no reference row the same as
    ''' a deactivated item; an id of 0 therefore returns True.
    ''' </summary>
    Public Function FoodItemInactive(foodItemId As Integer) As Boolean
        Dim item As FoodItem = GetFoodItem(foodItemId)

        If (item Is Nothing) OrElse (item.IsActive = False) Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Unlike the predicates above, a missing item is an error here; an id of 0 also throws, since
    ''' GetFoodItem returns Nothing for it before any lookup.
    ''' </summary>
    Public Function FoodItemDescription(foodItemId As Integer) As String
        Dim item As FoodItem = GetFoodItem(foodItemId)
        'If foodItem is Nothing then FoodItems file contains unexpected value) 
        If (item Is Nothing) Then
            Throw New Exception($"Fooditem {foodItemId} not found in local reference files.")
        End If
        Return item.Description
    End Function

    Public Function GetFoodItem(foodItemId As Integer) As FoodItem
        ' Zero returns before the cache is touched, so an empty id never triggers loading the
        ' FoodItems table.
        If foodItemId = 0 Then Return Nothing

        ' Loads the whole FoodItems table on the first call; FillDictionaryList runs once, right
        ' after the load and before any GetFoodItem lookup on the collection.
        If IsNothing(mFoodItems) Then
            mFoodItems = New FoodItems
            CurrentLocalReferenceData.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.FoodItems,
                                              FoodItemMapping.GetMappings(), mFoodItems, Nothing, False)
            mFoodItems.FillDictionaryList()
        End If

        Return mFoodItems.GetFoodItem(foodItemId)
    End Function

    ''' <summary>
    ''' Shares mFoodItems with the integer overload, so whichever overload runs first fills the
    ''' cache for both. Returns the first item whose BaseFoodCategoryID matches, in the collection's
    ''' search order; an empty id returns Nothing without loading anything.
    ''' </summary>
    Public Function GetFoodItem(baseCatID As String) As FoodItem
        If baseCatID = "" Then Return Nothing

        If IsNothing(mFoodItems) Then
            mFoodItems = New FoodItems
            CurrentLocalReferenceData.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.FoodItems,
                                              FoodItemMapping.GetMappings(), mFoodItems, Nothing, False)
            mFoodItems.FillDictionaryList()
        End If

        Dim filteredFoodItems As New FoodItems
        Dim searchFilters As New Filters
        searchFilters.Add(New Filter("BaseFoodCategoryID", OperatorType.Equal, baseCatID), ComparerType.[And])
        filteredFoodItems = mFoodItems.Search(searchFilters)
        If filteredFoodItems.Count > 0 Then
            Return filteredFoodItems.Item(0)
        End If

        Return Nothing
    End Function

    Public Function GetFoodItemFormula(foodItemId As Integer) As FoodItemFormula
        Try
            ' The formula table is loaded once on first use; unlike FoodItems, no
            ' FillDictionaryList step follows the load.
            If IsNothing(mFoodItemFormulas) Then
                mFoodItemFormulas = New FoodItemFormulas
                CurrentLocalReferenceData.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.FoodItemFormulas,
                                                  FoodItemFormulaMapping.GetMappings(), mFoodItemFormulas, Nothing, False)
            End If

            Return mFoodItemFormulas.GetFoodItemFormula(foodItemId)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Returns the FoodItemId of the single default row that matches status, age and base category
    ''' and whose effective-to-expiration window contains today, with both ends inclusive. No match
    ''' and several matches both give 0; for example, two overlapping current rows for the same
    ''' status, age and category yield 0 rather than either id.
    ''' </summary>
    Private Function GetDefaultFoodItemId(baseFoodCategoryId As String, wicStatusCode As String, ageCategoryId As String) As Integer
        If mDefaultFoodItems Is Nothing Then
            mDefaultFoodItems = New DefaultFoodItems
            CurrentLocalReferenceData.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.DefaultFoodItems,
                                              DefaultFoodItemMapping.GetMappings(), mDefaultFoodItems, Nothing, False)
        End If

        Dim filteredDefaultFoodItems As New DefaultFoodItems
        Dim searchFilters As New Filters
        Dim defaultFoodItemId As Integer = 0
        searchFilters.Add(New Filter("WICSTATUSCODE", OperatorType.Equal, wicStatusCode), ComparerType.[And])
        searchFilters.Add(New Filter("AGECATEGORYID", OperatorType.Equal, ageCategoryId), ComparerType.[And])
        searchFilters.Add(New Filter("BASEFOODCATEGORYID", OperatorType.Equal, baseFoodCategoryId), ComparerType.[And])
        searchFilters.Add(New Filter("EFFECTIVEDATE", OperatorType.LessThanOrEqual, Today), ComparerType.[And])
        searchFilters.Add(New Filter("EXPIRATIONDATE", OperatorType.GreaterThanOrEqual, Today), ComparerType.[And])

        filteredDefaultFoodItems = mDefaultFoodItems.Search(searchFilters)
        If filteredDefaultFoodItems.Count = 1 Then
            defaultFoodItemId = filteredDefaultFoodItems(0).FoodItemId
        Else
            defaultFoodItemId = 0
        End If

        Return defaultFoodItemId
    End Function

    ''' <summary>
    ''' True only when exactly one current default row matches and its FoodItemId is positive.
    ''' </summary>
    Public Function HasDefaultFoodItemId(baseFoodCategoryId As String, wicStatusCode As String, ageCategoryId As String) As Boolean
        If GetDefaultFoodItemId(baseFoodCategoryId, wicStatusCode, ageCategoryId) > 0 Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>Get age category description from localcache</summary>
    ''' <param name="ageCat">Value from AgeCategory table (see FoodItems.BaseFoodCategoryPrice)</param>
    Public Function GetAgeCatDesc(wicStatus As String, ageCat As String) As String
        ' Nothing is cached here: each call passes the filters into GetData, and an unmatched
        ' status/age pair throws instead of returning an empty description.
        Dim ageCategoryItem As New AgeCategory
        Dim searchFilters As New Filters
        searchFilters.Add(New Filter("WicStatus", OperatorType.Equal, wicStatus), ComparerType.[And])
        searchFilters.Add(New Filter("AgeCategoryId", OperatorType.Equal, ageCat), ComparerType.[And])

        Dim ageCategorys As New AgeCategories
        CurrentLocalReferenceData.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.AgeCategories,
                                          AgeCategoryMapping.GetMappings(), ageCategorys, searchFilters, False)
        If ageCategorys.Count > 0 Then
            Return ageCategorys(0).Description
        End If

        Throw New Exception("Invalid WicStatus/AgeCategoryID: " & wicStatus & "/" & ageCat)
    End Function

    ''' <summary>Use abbreviated base cat desc to fit col header</summary>
    ''' <param name="baseCatID">Value from BaseFoodCategory table</param>
    Public Function GetBaseCatDesc(baseCatID As String) As String
        ' An empty id gives an empty description, and MilkProducts and CVBIFnV get fixed text
        ' before the table is loaded, so those two never depend on the cache.
        If baseCatID = "" Then Return ""
        If baseCatID = Enums.BaseFoodCategory.MilkProducts Then Return "Milk Products"
        If baseCatID = Enums.BaseFoodCategory.CVBIFnV Then Return "combined Cash Value Benefit/Infant Fruits and Vegetable"

        If mBaseFoodCategories Is Nothing Then
            mBaseFoodCategories = New BaseFoodCategories
            CurrentLocalReferenceData.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.BaseFoodCategories,
                                              BaseFoodCategoryMapping.GetMappings(), mBaseFoodCategories, Nothing, False)
        End If

        ' Linear scan of the cached table; an id with no row yields "" rather than an error.
        For Each category As BaseFoodCategory In mBaseFoodCategories
            If category.BaseFoodCategoryId = baseCatID Then
                Return category.Description
            End If
        Next
        Return ""
    End Function
End Class
