' GetMappings returns a newly built FieldMappings that ties loaned-location fields to columns of
' V_SO_BREASTPUMPS_LOANED_LOCATIONS. Each field gets a type name, a database type and, for
' strings, a maximum length. No entry here is numeric: PumpId is read as a 20-character string,
' and the one date, LoanedDate, has no length.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping
	Public Class BreastpumpLoanedLocationMapping
		Inherits MappingBase
		' Returns a FieldMappings object containing the FieldMapping objects from which to populate an object from a data source.
		Public Shared Function GetMappings() As FieldMappings
			Dim mappings As New FieldMappings()
			With mappings
				.TableName = "V_SO_BREASTPUMPS_LOANED_LOCATIONS"
				.Add(New FieldMapping("AgencyId", "AgencyId", False, "String", DataType.VarChar, 3))
				.Add(New FieldMapping("AgencyName", "AgencyName", False, "String", DataType.VarChar, 50))
				' The column is spelled Servicesiteid here, while the property keeps
				' ServiceSiteId.
				.Add(New FieldMapping("ServiceSiteId", "Servicesiteid", False, "String", DataType.VarChar, 3))
				.Add(New FieldMapping("LoanedDate", "LoanedDate", False, "Date", DataType.DateTime))
				' The generic column Name is read as LocationName on the object side.
				.Add(New FieldMapping("LocationName", "Name", False, "String", DataType.VarChar, 80))
				.Add(New FieldMapping("PumpId", "PumpId", False, "String", DataType.VarChar, 20))
				.Add(New FieldMapping("ProductClass", "Class", False, "String", DataType.VarChar, 2))
				.Add(New FieldMapping("ProductSubClass", "SubClass", False, "String", DataType.VarChar, 2))
				.Add(New FieldMapping("ManufacturerName", "ManufacturerName", False, "String", DataType.VarChar, 30))
				.Add(New FieldMapping("Brand", "Brand", False, "String", DataType.VarChar, 30))
				.Add(New FieldMapping("BrandType", "BrandType", False, "String", DataType.VarChar, 30))
				.Add(New FieldMapping("ProductSubClassUse", "SubClassUse", False, "String", DataType.VarChar, 1))
				.Add(New FieldMapping("ServiceSiteName", "ServiceSiteName", False, "String", DataType.VarChar, 50))
				.Add(New FieldMapping("ProductSubClassType", "SubClassType", False, "String", DataType.VarChar, 1))
			End With
			Return mappings
		End Function
	End Class
End Namespace
