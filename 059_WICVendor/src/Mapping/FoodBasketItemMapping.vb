' Maps food basket item properties onto the V_FOODBASKETITEMS view and fixes a sort order for
' reads. GetMappings adds the column mappings and then builds an order-by clause.
' PriceSurveySortValue comes first and Description second, both ascending. The clause is attached
' to the same mappings object that is returned.
Imports DRALENIA
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base
Imports WIC.Entities
Imports WIC.Vendor.BusinessLayer
Imports WIC.Vendor.BusinessObjects
Imports WIC.Vendor.Interface


Namespace Mapping
''' <summary>
''' Mapping for FSA food Basket Entity.
''' </summary>
''' <remarks>Modification History
''' <para>03/31/2011 - Added MAXPRICE field.</para>
''' </remarks>
''' 
    Public Class FoodBasketItemMapping
        Inherits MappingBase
#Region "Methods"
        Public Shared Function GetMappings() As BPDS.DataAccess.FieldMappings
            Dim mappings As New BPDS.DataAccess.FieldMappings

            Dim orderByClause As New OrderbyClause

            With mappings
                .TableName = "V_FOODBASKETITEMS"
                .Add(New FieldMapping("DistributionId", "DISTRIBUTIONITEMID", False, "Int32", DataType.Int32, 0, FieldMapping.FieldTypeEnum.Internal))
                .Add(New FieldMapping("Description", "DESCRIPTION", False, "String", DataType.String, 60))
                ' PeerGroupId and PriceSurveySortValue are the only fields here passed True as the
                ' third argument. The other mappings use that position for their id columns.
                .Add(New FieldMapping("PeerGroupId", "PEERGROUP", True, "Int32", DataType.Int32, 0))
                ' IsInFoodBasket is typed Boolean on the property side but is a String of length 1
                ' on the column side.
                .Add(New FieldMapping("IsInFoodBasket", "FOODBASKET", False, "Boolean", DataType.String, 1))
                .Add(New FieldMapping("Quantity", "QUANTITY", False, "Int32", DataType.Int32, 0, FieldMapping.FieldTypeEnum.Internal))
                .Add(New FieldMapping("AveragePrice", "AVERAGEPRICE", False, "Decimal", BPDS.DataAccess.DataType.CurrencyDB, 0, FieldMapping.FieldTypeEnum.Internal))
                .Add(New FieldMapping("OverridePrice", "OVERRIDEPRICE", False, "Decimal", BPDS.DataAccess.DataType.CurrencyDB, 0, FieldMapping.FieldTypeEnum.Internal))
                .Add(New FieldMapping("MaxPrice", "MAXPRICE", False, "Decimal", BPDS.DataAccess.DataType.CurrencyDB, 0, FieldMapping.FieldTypeEnum.Internal))
                .Add(New FieldMapping("LastModifiedUser", "LASTMODIFIEDUSER", False, "String", BPDS.DataAccess.DataType.String, 10))
                .Add(New FieldMapping("LastModifiedDate", "LASTMODIFIEDDATE", False, "Date", BPDS.DataAccess.DataType.Date))
                .Add(New FieldMapping("PriceSurveySortValue", "PriceSurveySortValue", True, "Int32", BPDS.DataAccess.DataType.Int32, 0))
                ' The order of the Add calls sets the sort precedence. Rows are ordered by
                ' PriceSurveySortValue, and only rows with equal values are then ordered by
                ' Description.
                orderByClause.Add("PriceSurveySortValue", SortDirection.Ascending)
                orderByClause.Add("Description", SortDirection.Ascending)
                .OrderBy = orderByClause

            End With
            Return mappings
        End Function
#End Region
    End Class
End Namespace
