' Maps product list rows of V_PRODUCTS, covering the ids, name, class, subclass, use and type
' descriptions, unit of measure, status, inventory id and tracking flag, and sorts them by product
' name and then subclass. ProductId and InventoryId are both flagged as key fields.
' ManufacturerBrandId and ManufacturerBrandTypeId are flagged RequiredField, and the text columns
' pass only lengths. The sort clause is built separately and assigned to OrderBy at the end.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace WIC.Inventory.Mapping

Public Class ProductListItemMapping
    Inherits MappingBase


    Public Shared Function GetMappings() As FieldMappings

        ' Filled only after every field has been added, and it joins the result through the
        ' OrderBy assignment below.
        Dim theOrderBy As New OrderbyClause

		Dim mappings As New FieldMappings
		With mappings
			' For the same column names, some property names differ from ProductMapping:
			' SubclassUse and SubclassType here against SubClassUseCode and SubClassTypeCode
			' there, so objects filled from the two mappings do not share those property names.
			.TableName = "V_PRODUCTS"

			'ProductId
			.Add(New FieldMapping("ProductId", _
								  "ProductId", _
								  True, _
								  "Int32", _
								  DataType.Integer, _
								  9))

			'ManufacturerBrandId
			.Add(New FieldMapping("ManufacturerBrandId", _
								  "ManufacturerBrandId", _
								  False, _
								  "Int32", _
								  DataType.Integer, _
								  9, _
								  FieldMapping.FieldTypeEnum.RequiredField))

			'ManufacturerBrandTypeId
			.Add(New FieldMapping("ManufacturerBrandTypeId", _
								  "ManufacturerBrandTypeId", _
								  False, _
								  "Int32", _
								  DataType.Integer, _
								  9, _
								  FieldMapping.FieldTypeEnum.RequiredField))

			'Product Name
			.Add(New FieldMapping("ProductName", _
								  "PRODUCTNAME", _
								  False, _
								  "String", _
								  DataType.String, _
								  20))


			'Class
			.Add(New FieldMapping("ProductClass", _
								  "ProductClass", _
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

			'ClassDescription
			.Add(New FieldMapping("ClassDescription", _
								  "ClassDescription", _
								  False, _
								  "String", _
								  DataType.String, _
								  135))

			'SubClassDescription
			.Add(New FieldMapping("SubClassDescription", _
								  "SUBCLASSDESCRIPTION", _
								  False, _
								  "String", _
								  DataType.String, _
								  135))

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


			'UnitOfMeasure
			.Add(New FieldMapping("UOMDescription", _
								  "UOMDescription", _
								  False, _
								  "String", _
								  DataType.String, _
								  100))

			'Product Status
			.Add(New FieldMapping("ProductStatus", _
								  "ProductStatus", _
								  False, _
								  "String", _
								  DataType.String, _
								  100))

			'InventoryId
			.Add(New FieldMapping("InventoryId", _
								  "InventoryId", _
								  True, _
								  "Int32", _
								  DataType.Integer, _
								  9))


			'IsTracked
			.Add(New FieldMapping("IsTracked", _
								  "ISTRACKED", _
								  False, _
								  "Boolean", _
								  DataType.String, _
								  1))

			'Order by Relationship
			With theOrderBy
				' ProductName is added first and SubClass second, both ascending. The names match
				' entries mapped above.
				.Add("ProductName", SortDirection.Ascending)
				.Add("SubClass", SortDirection.Ascending)
			End With

			' Attaches the sort to the returned set, and without this line the clause would be
			' discarded.
			.OrderBy = theOrderBy
		End With

        ' A fresh set is returned on every call.
        Return mappings

    End Function

End Class


End Namespace
