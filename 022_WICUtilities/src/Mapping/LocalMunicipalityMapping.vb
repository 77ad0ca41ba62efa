' Maps local municipality properties to the LOCALMUNICIPALITY table, with LocalMunicipalityId as
' the field given True as third argument, along with its LegalMunicipalityId, county code, name
' and the four audit fields. The nested Columns class lists three of those property names as
' constants.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.SqlBuilder
Imports DRALENIA.BPDS.DataAccess.SqlBuilder.Clauses
Imports DRALENIA.BPDS.DataAccess.SqlBuilder.Enums
Imports DRALENIA.BPDS.DataAccess.Base


Namespace Mapping

Public Class LocalMunicipalityMapping
    Inherits MappingBase

    Public Shared Function GetMappings() As FieldMappings
        Dim m As FieldMappings = New FieldMappings

        With m

            .TableName = "LOCALMUNICIPALITY"

            .Add(New FieldMapping("LocalMunicipalityId", "LOCALMUNICIPALITYID", True, , DataType.String, 4))
            ' Same LEGALMUNICIPALITYID column and 4-character width as the key in
            ' LegalMunicipalityMapping, so the two widths have to change together.
            .Add(New FieldMapping("LegalMunicipalityId", "LEGALMUNICIPALITYID", , , DataType.String, 4))
            .Add(New FieldMapping("CountyCode", "COUNTYCD", , , DataType.String, 3))
            .Add(New FieldMapping("Name", "NAME", , , DataType.String, 30))
            'AUDIT...

            .Add(New FieldMapping("CreateUserId", "CREATEUSERID", , , DataType.String, 20, FieldMapping.FieldTypeEnum.CreateUserId))
            .Add(New FieldMapping("CreateDate", "CREATEDTTM", , , DataType.Date, , FieldMapping.FieldTypeEnum.CreateDate))

            .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", , , DataType.String, 20, FieldMapping.FieldTypeEnum.ModifyUserId))
            .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", , , DataType.Date, , FieldMapping.FieldTypeEnum.ModifyDate))

        End With

        Return m
    End Function


    ''' <summary>Property names of the mapped fields, for filters and list binding.</summary>
    Public Class Columns
        ''' <summary>
        ''' Each constant repeats a property name from GetMappings exactly; LegalMunicipalityId has
        ''' no constant here.
        ''' </summary>
        Public Const CountyCode As String = "CountyCode"
        Public Const LocalMunicipalityId As String = "LocalMunicipalityId"
        Public Const Name As String = "Name"
    End Class
End Class

End Namespace
