' Builds the field mapping for the OUTREACHAGENCY table: the table name, one identity key column,
' the agency's contact and address columns with their string sizes, and four audit columns. No
' OrderBy is set, unlike the volume score mapping, so this mapping supplies no default sort. A new
' FieldMappings is created on each call.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.SqlBuilder
Imports DRALENIA.BPDS.DataAccess.SqlBuilder.Clauses
Imports DRALENIA.BPDS.DataAccess.SqlBuilder.Enums
Imports DRALENIA.BPDS.DataAccess.Base


Namespace Mapping

''' <summary>
''' Outreach agency base table, keyed by OutreachAgencyId.
''' </summary>
Public Class OutreachAgencyMapping
    Inherits MappingBase

    Public Shared Function GetMappings() As FieldMappings
        Dim m As FieldMappings = New FieldMappings

        With m

            .TableName = "OUTREACHAGENCY"

            ' An identity column: the database numbers a new row.
            .Add(New FieldMapping("OutreachAgencyId", "OUTREACHAGENCYID", True, "Int32", DataType.Int32, , FieldMapping.FieldTypeEnum.AutoIncrement))
            ' Size 3 matches AgencyId in the list view and GranteeClinicMapping.
            .Add(New FieldMapping("AgencyId", "AGENCYID", , , DataType.String, 3))
            .Add(New FieldMapping("OrganizationName", "ORGANIZATIONNAME", , , DataType.String, 30))
            .Add(New FieldMapping("ContactName", "CONTACTNAME", , , DataType.String, 50))
            .Add(New FieldMapping("Address", "ADDRESS", , , DataType.String, 50))
            .Add(New FieldMapping("City", "CITY", , , DataType.String, 30))
            ' Several property names differ from their column names, such as StateCode to STATECD
            ' and CountyCode to COUNTYCD, and this mapping is where those renames are recorded.
            .Add(New FieldMapping("StateCode", "STATECD", , , DataType.String, 2))
            ' Nine characters hold a five-plus-four ZIP code only as digits with no hyphen.
            .Add(New FieldMapping("ZipCode", "ZIPCODE", , , DataType.String, 9))
            ' Ten characters fit a ten-digit number with no separators.
            .Add(New FieldMapping("Telephone", "TELEPHONE", , , DataType.String, 10))
            .Add(New FieldMapping("CountyCode", "COUNTYCD", , , DataType.String, 3))
            ' One-character code stored in the UPDATERECORD column.
            .Add(New FieldMapping("UpdateRecordCode", "UPDATERECORD", , , DataType.String, 1))
            'AUDIT...

            .Add(New FieldMapping("CreateUserId", "CREATEUSERID", , , DataType.String, 20, FieldMapping.FieldTypeEnum.CreateUserId))
            ' The properties here are CreateUserId and ModifyUserId, while
            ' HighRiskVolumeScoreMapping maps the same columns as CreateUser and ModifyUser.
            .Add(New FieldMapping("CreateDate", "CREATEDTTM", , , DataType.Date, , FieldMapping.FieldTypeEnum.CreateDate))

            .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", , , DataType.String, 20, FieldMapping.FieldTypeEnum.ModifyUserId))
            .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", , , DataType.Date, , FieldMapping.FieldTypeEnum.ModifyDate))

        End With

        Return m
    End Function

End Class

End Namespace
