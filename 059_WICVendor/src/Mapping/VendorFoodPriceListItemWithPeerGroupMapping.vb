' Maps the V_PEERGROUP_FOODPRICES view to an item's description, distribution item id and active
' flag, sorted by BaseFoodCategoryId.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.ValueGenerator

Namespace Mapping
    Public Class VendorFoodPriceListItemWithPeerGroupMapping
        Inherits MappingBase

        Public Shared Function GetMappings() As FieldMappings

            Dim orderClause As OrderbyClause = New OrderbyClause
            Dim m As New FieldMappings

            With m

                .TableName = "V_PEERGROUP_FOODPRICES"

                .Add(New FieldMapping("Description", "DESCRIPTION", False, "String", DataType.String, 60))
                .Add(New FieldMapping("DistributionItemId", "DISTRIBUTIONITEMID", False, "Int32", DataType.Decimal))
                .Add(New FieldMapping("Active", "Active", False, "Boolean", DataType.String, 1))

            End With

            ' A separate OrderbyClause is filled and then assigned to m.OrderBy, which replaces
            ' the list's own clause rather than adding to it the way
            ' VendorFoodPriceListItemMapping does.
            orderClause.Add("BaseFoodCategoryId", SortDirection.Ascending)
            m.OrderBy = orderClause

            Return m

        End Function


    End Class
End Namespace
