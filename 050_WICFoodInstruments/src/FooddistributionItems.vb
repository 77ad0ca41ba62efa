' Collection of FoodDistributionItem objects with lookups by distribution item id.
' GetFoodDistributionItem scans the list directly, while GetCatSubcat uses a dictionary built on
' first use by FillDictionaryList, which first loads every item from the local reference cache if
' the collection is empty.
Imports DRALENIA.BPDS

Public Class FooddistributionItems
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    Private mDictionary As Dictionary(Of Int32, FoodDistributionItem)

    Default Public Shadows ReadOnly Property Item(ByVal index As Int32) As FoodDistributionItem
        Get
            Return MyBase.Item(index)
        End Get
    End Property

    ''' <summary>
    ''' Returns the first item whose id matches, or Nothing when none does or the collection is
    ''' empty.
    ''' </summary>
    Public Function GetFoodDistributionItem(ByVal DistributionID As Long) As FoodDistributionItem
        If Me.Count > 0 Then
            For Each Item As FoodDistributionItem In Me
                If Item.DistributionItemId = DistributionID Then Return Item
            Next
            Return Nothing
        Else
            Return Nothing
        End If
    End Function

    Private ReadOnly Property Dictionary() As Dictionary(Of Int32, FoodDistributionItem)
        Get
            If mDictionary Is Nothing Then FillDictionaryList()
            Return mDictionary
        End Get
    End Property

    ''' <summary>
    ''' If the id is not in the dictionary, Cat and Subcat keep whatever values the caller passed
    ''' in.
    ''' </summary>
    Public Sub GetCatSubcat(ByVal Id As Int32, ByRef Cat As String, ByRef Subcat As String)
        If Dictionary.Keys.Contains(Id) Then
            With mDictionary.Item(Id)
                Cat = .FoodCategoryCd
                Subcat = .FoodSubcategoryCd
            End With
        End If
    End Sub


    ''' <summary>
    ''' Rebuilds the dictionary from the current items, keeping only the first item for a duplicate
    ''' id. Later changes to the collection are not reflected until this is called again.
    ''' </summary>
    Public Sub FillDictionaryList()
        mDictionary = New Dictionary(Of Int32, FoodDistributionItem)
        If Me.Count = 0 Then LoadAllItems()
        Dim di As FoodDistributionItem
        For Each di In Me
            If Not mDictionary.Keys.Contains(di.DistributionItemId) Then
                mDictionary.Add(di.DistributionItemId, di)
            End If
        Next
    End Sub

    Public Sub LoadAllItems()
        Dim mLocalRef As New LocalCache.LocalReferenceData
        mLocalRef.GetData(LocalCache.LocalReferenceData.TableEnum.FoodDistributionItem, Mapping.FoodDistributionItemMapping.GetMappings, Me, Nothing, False)
    End Sub
End Class
