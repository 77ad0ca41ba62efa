' Describes one row of the order-item details report by mapping eleven properties onto same-named
' columns of V_ORDERITEM_DETAILS. No entry is flagged as a key, no value generator is attached and
' no audit fields are mapped, so the set carries only the report's data columns.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace WIC.Inventory.Mapping

Public Class OrderItemReportListItemMapping
    Inherits MappingBase

    Public Shared Function GetMappings() As FieldMappings

		' The first four entries are numeric and flagged RequiredField. The seven string entries
		' pass no field type, only a length, from 1 character for the code columns up to 135 for
		' the descriptions.
		Dim mappings As New FieldMappings
		With mappings
			' Column names here are given in mixed case and match the property names exactly,
			' unlike the upper-case column names in the table mappings.
			.TableName = "V_ORDERITEM_DETAILS"


			'OrderNumber 
			.Add(New FieldMapping("OrderNumber", _
								  "OrderNumber", _
								  False, _
								  "Int32", _
								  DataType.Integer, _
								  0, _
								  FieldMapping.FieldTypeEnum.RequiredField))

			'OrderPackagingQty
			.Add(New FieldMapping("OrderPackagingQty", _
								  "OrderPackagingQty", _
								  False, _
								  "Int32", _
								  DataType.Integer, _
								  0, _
								  FieldMapping.FieldTypeEnum.RequiredField))

			'LineItemQtyOrdered
			.Add(New FieldMapping("LineItemQtyOrdered", _
								  "LineItemQtyOrdered", _
								  False, _
								  "Int32", _
								  DataType.Integer, _
								  0, _
								  FieldMapping.FieldTypeEnum.RequiredField))

			'EstimatedCostEach
			.Add(New FieldMapping("EstimatedCostEach", _
								  "EstimatedCostEach", _
								  False, _
								  "Decimal", _
								  DataType.Integer, _
								  0, _
								  FieldMapping.FieldTypeEnum.RequiredField))

			'ManufacturerName 
			.Add(New FieldMapping("ManufacturerName", _
								  "ManufacturerName", _
								  False, _
								  "String", _
								  DataType.String, _
								  30))

			'Brand 
			.Add(New FieldMapping("Brand", _
								  "Brand", _
								  False, _
								  "String", _
								  DataType.String, _
								  30))

			'BrandType
			.Add(New FieldMapping("BrandType", _
								  "BrandType", _
								  False, _
								  "String", _
								  DataType.String, _
								  30))

			'SubClassUseCode
			.Add(New FieldMapping("SubClassUseCode", _
								  "SubClassUseCode", _
								  False, _
								  "String", _
								  DataType.String, _
								  1))

			'SubClassUseDescription
			.Add(New FieldMapping("SubClassUseDescription", _
								  "SubClassUseDescription", _
								  False, _
								  "String", _
								  DataType.String, _
								  135))

			'SubClassUseType
			.Add(New FieldMapping("SubClassUseType", _
								  "SubClassUseType", _
								  False, _
								  "String", _
								  DataType.String, _
								  1))

			'SubClassTypeDescription 
			.Add(New FieldMapping("SubClassTypeDescription", _
								  "SubClassTypeDescription", _
								  False, _
								  "String", _
								  DataType.String, _
								  135))

		End With

        ' A new set is built and returned on every call, and nothing is cached.
        Return mappings

    End Function

End Class


End Namespace
