' Maps the summary fields of an order request onto V_ORDERREQUEST_DETAIL: the request and vendor
' ids, order date, vendor name and status. No entry is flagged as a key, and no generator or audit
' fields are mapped.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace WIC.Inventory.Mapping

Public Class OrderRequestListItemMapping
    Inherits MappingBase


    Public Shared Function GetMappings() As FieldMappings

		Dim mappings As New FieldMappings
		With mappings
			' StatusCode maps to the 2-character STATUS column, the same property-to-column
			' pairing that OrderRequestMapping uses, so list rows and full records share that
			' property name.
			.TableName = "V_ORDERREQUEST_DETAIL"

			'OrderRequestId
			.Add(New FieldMapping("OrderRequestId", _
								  "ORDERREQUESTID", _
								  False, _
								  "Int32", _
								  DataType.Integer, _
								  0, _
								  FieldMapping.FieldTypeEnum.RequiredField))
			'ExternalVendorId
			.Add(New FieldMapping("ExternalVendorId", _
								  "EXTERNALVENDORID", _
								  False, _
								  "Int32", _
								  DataType.Integer, _
								  0, _
								  FieldMapping.FieldTypeEnum.RequiredField))


			'OrderDate 
			.Add(New FieldMapping("OrderDate", _
								  "ORDERDATE", _
								  False, _
								  "Date", _
								  DataType.DateTime, _
								  0))


			'ExternalVendorName 
			.Add(New FieldMapping("ExternalVendorName", _
								  "EXTERNALVENDORNAME", _
								  False, _
								  "String", _
								  DataType.String, _
								  120))


			'StatusCode 
			.Add(New FieldMapping("StatusCode", _
								  "STATUS", _
								  False, _
								  "String", _
								  DataType.String, _
								  2))
		End With

        Return mappings

    End Function

End Class


End Namespace
