' GetMappings builds a fresh FieldMappings for rows of V_INVENTORY_RETURNED_TO_MANUFACTURER,
' pairing each property name with its column, type name, database type and length. It uses the
' same product columns as the issued-inventory mapping. It adds the participant who held the item
' (StateWicId and name parts), free-text damage notes, and description columns for the subclass
' use and type codes. A new list is made on each call, so callers share no state.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping
	Public Class BreastpumpReturnedToManufacturerListItemMapping
		Inherits MappingBase
		' Returns a FieldMappings object containing the FieldMapping objects from which to populate an object from a data source.
		Public Shared Function GetMappings() As FieldMappings
			Dim mappings As New FieldMappings()
			With mappings
				.TableName = "V_INVENTORY_RETURNED_TO_MANUFACTURER"
				' ReturnedDate here comes from RETURNEDTOMANUFACTURERDATE, not from a ReturnedDate
				' column, so it holds the manufacturer return date.
				.Add(New FieldMapping("ReturnedDate", "RETURNEDTOMANUFACTURERDATE", False, "Date", DataType.DateTime))
				.Add(New FieldMapping("ReturnedReason", "ReturnedReason", False, "String", DataType.VarChar, 135))
				' The Notes column, up to 400 characters, is the longest string field in these
				' mappings and is read as DescriptionOfDamage.
				.Add(New FieldMapping("DescriptionOfDamage", "Notes", False, "String", DataType.VarChar, 400))
				.Add(New FieldMapping("StateWicId", "StateWicId", False, "String", DataType.VarChar, 8))
				.Add(New FieldMapping("FirstName", "FirstName", False, "String", DataType.VarChar, 20))
				.Add(New FieldMapping("LastName", "LastName", False, "String", DataType.VarChar, 25))
				.Add(New FieldMapping("MiddleInitial", "MiddleInitial", False, "String", DataType.VarChar, 1))
				.Add(New FieldMapping("AgencyId", "AgencyId", False, "String", DataType.VarChar, 3))
				.Add(New FieldMapping("AgencyName", "AgencyName", False, "String", DataType.VarChar, 50))
				.Add(New FieldMapping("ServiceSiteId", "ServiceSiteId", False, "String", DataType.VarChar, 3))
				.Add(New FieldMapping("ServiceSiteName", "ServiceSiteName", False, "String", DataType.VarChar, 50))
				.Add(New FieldMapping("ProductClass", "Class", False, "String", DataType.VarChar, 2))
				.Add(New FieldMapping("ProductSubClass", "SubClass", False, "String", DataType.VarChar, 2))
				.Add(New FieldMapping("ManufacturerName", "ManufacturerName", False, "String", DataType.VarChar, 30))
				.Add(New FieldMapping("Brand", "Brand", False, "String", DataType.VarChar, 30))
				.Add(New FieldMapping("BrandType", "BrandType", False, "String", DataType.VarChar, 30))
				.Add(New FieldMapping("BrandTypeId", "ManufacturerBrandTypeId", False, "Int32", DataType.Int, 9, FieldMapping.FieldTypeEnum.Numeric))
				.Add(New FieldMapping("ProductSubClassUse", "SubClassUse", False, "String", DataType.VarChar, 1))
				.Add(New FieldMapping("ProductSubClassType", "SubClassType", False, "String", DataType.VarChar, 1))
				' The one-character SubClassUse and SubClassType codes above are paired here with
				' 135-character description columns.
				.Add(New FieldMapping("ProductSubClassUseDesc", "SubClassUseDescription", False, "String", DataType.VarChar, 135))
				.Add(New FieldMapping("ProductSubClassTypeDesc", "SubClassTypeDescription", False, "String", DataType.VarChar, 135))
			End With
			Return mappings
		End Function
	End Class
End Namespace
