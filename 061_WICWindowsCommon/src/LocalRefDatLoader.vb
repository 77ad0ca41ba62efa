' Loads one food distribution item from local reference data. It filters tblFoodDistributionItem
' on DistributionItemId, maps the results into a FooddistributionItems collection and returns the
' first one. Any exception raised while loading or reading that item is rethrown, wrapped with the
' original as inner exception.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports Wic.FoodInstruments
Imports Wic.LocalCache.LocalReferenceData.TableEnum

Public Class LocalRefDatLoader

    Public Shared Function GetDistributionItem(distributionitemid As Integer) As FoodDistributionItem
        Try
            Dim items As New FooddistributionItems
            Dim localData As New WIC.LocalCache.LocalReferenceData
            Dim filterList As New Filters
            filterList.Add(New Filter("DistributionItemId", OperatorType.Equal, distributionitemid), ComparerType.And)

            localData.GetData(tblFoodDistributionItem, WIC.FoodInstruments.Mapping.FoodDistributionItemMapping.GetMappings, items, filterList, False)
            Return items(0)
        Catch ex As Exception
            Throw New Exception("An exception occured when trying to load Food Distribution Item from local reference data.  ", ex)
        End Try
    End Function

End Class
