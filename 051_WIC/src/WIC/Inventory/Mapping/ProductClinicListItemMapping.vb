' Maps product rows of V_PRODUCTS_CLINIC and attaches a sort on product name and then subclass.
' ProductId is the only entry flagged as a key, and ManufacturerBrandTypeId is the only one
' flagged RequiredField. The OrderbyClause is built alongside the mappings and assigned to their
' OrderBy property before the set is returned.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace WIC.Inventory.Mapping

Public Class ProductClinicListItemMapping
    Inherits MappingBase


    Public Shared Function GetMappings() As FieldMappings

        ' Created before the mappings but filled only after all the fields are added, and it
        ' reaches the result only through the OrderBy assignment.
        Dim theOrderBy As New OrderbyClause

		Dim mappings As New FieldMappings
		With mappings
			.TableName = "V_PRODUCTS_CLINIC"

			'ProductId
			.Add(New FieldMapping("ProductId", _
								  "ProductId", _
								  True, _
								  "Int32", _
								  DataType.Integer, _
								  9))

			'Product Name
			.Add(New FieldMapping("ProductName", _
								  "PRODUCTNAME", _
								  False, _
								  "String", _
								  DataType.String, _
								  20))


			'SubClass
			.Add(New FieldMapping("SubClass", _
								  "SubClass", _
								  False, _
								  "String", _
								  DataType.String, _
								  20))

			'SubClassUse
			.Add(New FieldMapping("SubclassUse", _
								  "SUBCLASSUSE", _
								  False, _
								  "String", _
								  DataType.String, _
								  135))

			'SubClassType
			.Add(New FieldMapping("SubclassType", _
								  "SUBCLASSTYPE", _
								  False, _
								  "String", _
								  DataType.String, _
								  135))

			'ManufacturerBrandTypeId
			.Add(New FieldMapping("ManufacturerBrandTypeId", _
								  "ManufacturerBrandTypeId", _
								  False, _
								  "Int32", _
								  DataType.Integer, _
								  9, _
								  FieldMapping.FieldTypeEnum.RequiredField))

			'IsTracked
			.Add(New FieldMapping("IsTracked", _
								  "IsTracked", _
								  False, _
								  "Boolean", _
								  DataType.Boolean, _
								  1))

			'InventoryLocationId
			.Add(New FieldMapping("InventoryLocationId", _
								  "InventoryLocationId", _
								  False, _
								  "Int32", _
								  DataType.Integer))

			'Order by Relationship
			With theOrderBy
				' Both sort keys are ascending and are added in this order, ProductName and then
				' SubClass. Both names match entries mapped above.
				.Add("ProductName", SortDirection.Ascending)
				.Add("SubClass", SortDirection.Ascending)
			End With

			' Without this assignment the clause built above would not be part of the returned
			' set.
			.OrderBy = theOrderBy
		End With

        Return mappings

    End Function

End Class


End Namespace
