' Describes rows of the V_VENDOR_FOODPRICES view, one per food item for a vendor. Each row shows
' the vendor's prices beside the average and maximum prices, together with flags for food basket
' membership, inclusion in the average and active status. No field is flagged True in the third
' argument, and a two-key sort order is added after the fields.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.ValueGenerator

Namespace Mapping
    Public Class VendorFoodPriceListItemMapping
        Inherits MappingBase

        Public Shared Function GetMappings() As FieldMappings

            Dim m As New FieldMappings

            With m

                .TableName = "V_VENDOR_FOODPRICES"
                .Add(New FieldMapping("VendorId", "VENDORID", False, "String", DataType.String))
                .Add(New FieldMapping("Description", "DESCRIPTION", False, "String", DataType.String))
                ' BaseFoodCategoryId, Active and LastUpdatedDate have mixed-case column names,
                ' unlike the upper-case names elsewhere in the list.
                .Add(New FieldMapping("BaseFoodCategoryId", "BaseFoodCategoryId", False, "String", DataType.String))
                .Add(New FieldMapping("DistributionItemId", "DISTRIBUTIONITEMID", False, "Int32", DataType.Decimal))
                .Add(New FieldMapping("VendorQtyPrice", "VENDORQTYPRICE", False, "Decimal", DataType.Decimal, 6))
                .Add(New FieldMapping("VendorPrice", "VENDORPRICE", False, "Decimal", DataType.Decimal, 6))
                ' CurrentPrice is mapped as a String, while every other price field is a Decimal.
                .Add(New FieldMapping("CurrentPrice", "CURRENTPRICE", False, "String", DataType.String))
                .Add(New FieldMapping("AverageQtyPrice", "AVERAGEQTYPRICE", False, "Decimal", DataType.Decimal, 6))
                .Add(New FieldMapping("AveragePrice", "AVERAGEPRICE", False, "Decimal", DataType.Decimal, 6))
                .Add(New FieldMapping("MaxPrice", "MAXPRICE", False, "Decimal", DataType.Decimal, 6))
                ' The three Boolean flags are stored in one-character string columns.
                .Add(New FieldMapping("IsFoodBasketItem", "FOODBASKET", False, "Boolean", DataType.String, 1))
                .Add(New FieldMapping("FoodBasketQuantity", "FOODBASKETQTY", False, "Int32", DataType.Decimal))
                .Add(New FieldMapping("IsIncludedInAverage", "INCLUDEINAVG", False, "Boolean", DataType.String, 1))
                .Add(New FieldMapping("Active", "Active", False, "Boolean", DataType.String, 1))
                .Add(New FieldMapping("LastUpdatedDate", "LastUpdatedDate", False, "Date", DataType.DateTime, 0))

            End With

            ' Rows sort by PriceSurveySortValue first and by Description second, so two items that
            ' share a sort value, say 2, come out alphabetically, for example Apples before Bread.
            m.OrderBy.Add("PriceSurveySortValue", SortDirection.Ascending)
            m.OrderBy.Add("Description", SortDirection.Ascending)

            Return m
        End Function


    End Class
End Namespace
