' Maps legal municipality properties to the LEGALMUNICIPALITY table: a 4-character
' LegalMunicipalityId given True as third argument, the county code, the name, a 5-character
' municipality FIPS code, AltitudeId and the four audit fields.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.SqlBuilder
Imports DRALENIA.BPDS.DataAccess.SqlBuilder.Clauses
Imports DRALENIA.BPDS.DataAccess.SqlBuilder.Enums
Imports DRALENIA.BPDS.DataAccess.Base


Namespace Mapping

Public Class LegalMunicipalityMapping
    Inherits MappingBase

    Public Shared Function GetMappings() As FieldMappings
        Dim m As FieldMappings = New FieldMappings

        With m

            .TableName = "LEGALMUNICIPALITY"


            ' This 4-character width matches the LegalMunicipalityId field in
            ' LocalMunicipalityMapping, which maps the same LEGALMUNICIPALITYID column.
            .Add(New FieldMapping("LegalMunicipalityId", "LEGALMUNICIPALITYID", True, , DataType.String, 4))
            .Add(New FieldMapping("CountyCode", "COUNTYCD", , , DataType.String, 3))
            .Add(New FieldMapping("Name", "NAME", , , DataType.String, 30))
            .Add(New FieldMapping("MunicipalityFipscode", "MUNICIPALITYFIPSCODE", , , DataType.String, 5))
            .Add(New FieldMapping("AltitudeId", "ALTITUDEID", , , DataType.String, 2))

            'AUDIT...

            .Add(New FieldMapping("CreateUserId", "CREATEUSERID", , , DataType.String, 20, FieldMapping.FieldTypeEnum.CreateUserId))
            ' The four audit fields carry FieldTypeEnum values, the same set used by the County
            ' and LocalMunicipality mappings.
            .Add(New FieldMapping("CreateDate", "CREATEDTTM", , , DataType.Date, , FieldMapping.FieldTypeEnum.CreateDate))

            .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", , , DataType.String, 20, FieldMapping.FieldTypeEnum.ModifyUserId))
            .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", , , DataType.Date, , FieldMapping.FieldTypeEnum.ModifyDate))

        End With

        Return m
    End Function

End Class

End Namespace
