' Describes how an issued inventory record is read. GetMappings builds a new FieldMappings on each
' call, names V_Inventory_Issued as its table, and pairs each object-side name with a column name,
' a type name, a database type and, for most entries, a length. Nothing is kept between calls, so
' a caller can change the returned list without affecting later callers. Serial number, return
' details, counselor, agency, site and product fields all come from that one source.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping
	Public Class BreastpumpIssueToBFCounselorsListItemMapping
		Inherits MappingBase
		' Returns a FieldMappings object containing the FieldMapping objects from which to populate an object from a data source.
		Public Shared Function GetMappings() As FieldMappings
			Dim mappings As New FieldMappings()
			With mappings
				.TableName = "V_Inventory_Issued"
				' The left name need not match the column. SerialNumber reads SerialNbr, and
				' IssueDate reads IssuedDate, so a rename on either side touches only its own half
				' of the pair.
				.Add(New FieldMapping("SerialNumber", "SerialNbr", False, "String", DataType.VarChar, 20))
				.Add(New FieldMapping("ReturnedDate", "ReturnedDate", False, "Date", DataType.DateTime))
				.Add(New FieldMapping("ReturnedReason", "ReturnedReason", False, "String", DataType.VarChar, 135))
				.Add(New FieldMapping("IssueDate", "IssuedDate", False, "Date", DataType.DateTime))
				.Add(New FieldMapping("CustomerID", "CustomerId", False, "Int32", DataType.Int, 9))
				.Add(New FieldMapping("BFCounselorFirstName", "BFCounselorFirstName", False, "String", DataType.VarChar, 20))
				.Add(New FieldMapping("BFCounselorLastName", "BFCounselorLastName", False, "String", DataType.VarChar, 25))
				.Add(New FieldMapping("BFCounselorMI", "BFCounselorMI", False, "String", DataType.VarChar, 1))
				.Add(New FieldMapping("AgencyId", "AgencyId", False, "String", DataType.VarChar, 3))
				.Add(New FieldMapping("AgencyName", "AgencyName", False, "String", DataType.VarChar, 50))
				.Add(New FieldMapping("ServiceSiteId", "ServiceSiteId", False, "String", DataType.VarChar, 3))
				.Add(New FieldMapping("ServiceSiteName", "ServiceSiteName", False, "String", DataType.VarChar, 50))
				' The columns Class and SubClass are read under the names ProductClass and
				' ProductSubClass, as in the other inventory mappings.
				.Add(New FieldMapping("ProductClass", "Class", False, "String", DataType.VarChar, 2))
				.Add(New FieldMapping("ProductSubClass", "SubClass", False, "String", DataType.VarChar, 2))
				.Add(New FieldMapping("ManufacturerName", "ManufacturerName", False, "String", DataType.VarChar, 30))
				.Add(New FieldMapping("Brand", "Brand", False, "String", DataType.VarChar, 30))
				.Add(New FieldMapping("BrandType", "BrandType", False, "String", DataType.VarChar, 30))
				' Only this entry passes FieldMapping.FieldTypeEnum.Numeric as a seventh argument.
				.Add(New FieldMapping("BrandTypeId", "ManufacturerBrandTypeId", False, "Int32", DataType.Int, 9, FieldMapping.FieldTypeEnum.Numeric))
				.Add(New FieldMapping("Quantity", "Quantity", False, "Int32", DataType.Int, 5))
				.Add(New FieldMapping("ProductSubClassUse", "SubClassUse", False, "String", DataType.VarChar, 1))
				.Add(New FieldMapping("ProductSubClassType", "SubClassType", False, "String", DataType.VarChar, 1))
			End With
			Return mappings
		End Function
	End Class
End Namespace
