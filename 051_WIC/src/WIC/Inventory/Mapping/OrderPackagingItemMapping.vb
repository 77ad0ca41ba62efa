' Maps packaging entries onto the ORDERPACKAGING table, where ProductId and Packaging are both
' flagged as key fields. No value generator is attached, so neither key part is produced by this
' mapping and both must already be set on the object. Quantity and EstimatedPrice are mapped
' without a field type, and the last four entries carry the audit field types.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace WIC.Inventory.Mapping

Public Class OrderPackagingItemMapping
    Inherits MappingBase

    Public Shared Function GetMappings() As FieldMappings

		' Packaging is the second key part and holds a 2-character string, so the pair of
		' ProductId and a 2-character code is what the two True flags mark.
		Dim mappings As New FieldMappings
		With mappings
			' The Quantity property is stored in the PACKAGEQUANTITY column, so SQL written
			' directly against the table must use the column name rather than the property name.
			.TableName = "ORDERPACKAGING"

			'ProductId
			.Add(New FieldMapping("ProductId", _
								  "PRODUCTID", _
								  True, _
								  "Int32", _
								  DataType.Integer, _
								  0, _
								  FieldMapping.FieldTypeEnum.RequiredField))


			'Packaging
			.Add(New FieldMapping("Packaging", _
								  "PACKAGING", _
								  True, _
								  "String", _
								  DataType.String, _
								  2))

			'Quantity
			.Add(New FieldMapping("Quantity", _
								  "PACKAGEQUANTITY", _
								  False, _
								  "Int32", _
								  DataType.Integer, _
								  0))

			'EstimatedPrice
			.Add(New FieldMapping("EstimatedPrice", _
								  "ESTIMATEDPRICE", _
								  False, _
								  "Decimal", _
								  DataType.Integer, _
								  0))


			' Audit columns are recognised by their field type rather than their names, and the
			' two user-id columns take 20 characters each.
			.Add(New FieldMapping("CreateUserId", _
								  "CREATEUSERID", _
								  False, _
								  "String", _
								  DataType.String, _
								  20, _
								  FieldMapping.FieldTypeEnum.CreateUserId))
			.Add(New FieldMapping("CreateDate", _
								  "CREATEDTTM", _
								  False, _
								  "Date", _
								  DataType.DateTime, _
								  0, _
								  FieldMapping.FieldTypeEnum.CreateDate))
			.Add(New FieldMapping("ModifyUserId", _
								  "MODIFYUSERID", _
								  False, _
								  "String", _
								  DataType.String, _
								  20, _
								  FieldMapping.FieldTypeEnum.ModifyUserId))
			.Add(New FieldMapping("ModifyDate", _
								  "MODIFYDTTM", _
								  False, _
								  "Date", _
								  DataType.DateTime, _
								  0, _
								  FieldMapping.FieldTypeEnum.ModifyDate))

		End With

        Return mappings

    End Function

End Class


End Namespace
