' Supplies the field mappings for rows of V_BP_INVENTORY_DETAIL. GetMappings builds a fresh
' FieldMappings on each call, sets the table name and adds one FieldMapping per property, so each
' caller gets its own collection. Each mapping pairs a property with its column, .NET type name,
' DataAccess data type and length. Every entry passes False as the third argument, and none
' carries a field type or value generator, so nothing here is tagged as generated, creator or
' system data, unlike the table mappings in this folder.
Option Strict On
Option Explicit On

Imports WIC.Inventory.Business

Namespace WIC.Inventory.Mapping
Public Class BPInventoryReportListItemMapping
    Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase
    Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
        Dim fieldMappings As New DRALENIA.BPDS.DataAccess.FieldMappings
        With fieldMappings
            '#### Insert/Update custom field mappings and overrides below this line  ###
            .TableName = "V_BP_INVENTORY_DETAIL"
            ' Arguments run property name, column name, a flag, .NET type name, DataType and
            ' length. Int and Date entries pass a length of 0, while Char entries give their
            ' width, such as 3 for AgencyID.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ProductID", "ProductID", False, "Int32",  DRALENIA.BPDS.DataAccess.DataType.Int , 0 ) )
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("AgencyID", "AgencyID", False, "String",  DRALENIA.BPDS.DataAccess.DataType.Char , 3 ) )
            ' Property and column names differ here: the AgencyName property reads the Name
            ' column, so renaming either side means changing this line.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("AgencyName", "Name", False, "String",  DRALENIA.BPDS.DataAccess.DataType.Char , 50 ) )
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ServiceSiteId", "ServiceSiteId", False, "String",  DRALENIA.BPDS.DataAccess.DataType.Char , 3 ) )
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ServiceSiteName", "ServiceSiteName", False, "String",  DRALENIA.BPDS.DataAccess.DataType.Char , 50 ) )
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ManufacturerName", "ManufacturerName", False, "String",  DRALENIA.BPDS.DataAccess.DataType.Char , 30 ) )
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Brand", "Brand", False, "String",  DRALENIA.BPDS.DataAccess.DataType.Char , 30 ) )
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("BrandType", "BrandType", False, "String",  DRALENIA.BPDS.DataAccess.DataType.Char , 30 ) )
            ' SubClassUseCode and SubClassUseType are one-character fields, each listed beside a
            ' 135-character description field.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("SubClassUseCode", "SubClassUseCode", False, "String",  DRALENIA.BPDS.DataAccess.DataType.Char , 1 ) )
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("SubClassUseDescription", "SubClassUseDescription", False, "String",  DRALENIA.BPDS.DataAccess.DataType.Char , 135 ) )
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("SubClassUseType", "SubClassUseType", False, "String",  DRALENIA.BPDS.DataAccess.DataType.Char , 1 ) )
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("SubClassTypeDescription", "SubClassTypeDescription", False, "String",  DRALENIA.BPDS.DataAccess.DataType.Char , 135 ) )
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("TransactionDate", "TransactionDate", False, "Date",  DRALENIA.BPDS.DataAccess.DataType.Date , 0 ) )
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("UnitsConsigned", "UnitsConsigned", False, "Int32",  DRALENIA.BPDS.DataAccess.DataType.Int , 0 ) )
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("UnitsIssued", "UnitsIssued", False, "Int32",  DRALENIA.BPDS.DataAccess.DataType.Int , 0 ) )
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("UnitsLoaned", "UnitsLoaned", False, "Int32",  DRALENIA.BPDS.DataAccess.DataType.Int , 0 ) )

            '#### Custom field mapping insertion stop ###
        End With
        Return fieldMappings
    End Function
End Class
End Namespace
