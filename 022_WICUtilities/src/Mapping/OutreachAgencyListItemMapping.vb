' Maps outreach agency list rows read from V_OUTREACHAGENCY: agency, county, organization,
' contact, address and telephone fields plus CreateUserId, sorted first by County and then by
' OrganizationName. No field here is given True as third argument.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.SqlBuilder
Imports DRALENIA.BPDS.DataAccess.SqlBuilder.Clauses
Imports DRALENIA.BPDS.DataAccess.SqlBuilder.Enums
Imports DRALENIA.BPDS.DataAccess.Base


Namespace Mapping

Public Class OutreachAgencyListItemMapping
    Inherits MappingBase

    Public Shared Function GetMappings() As FieldMappings
        Dim m As FieldMappings = New FieldMappings
        ' The order clause is filled inside the With block and attached through OrderBy at its
        ' end.
        Dim ob As New OrderbyClause
        With m
            .TableName = "V_OUTREACHAGENCY"
            .Add(New FieldMapping("AgencyId", "AGENCYID", , , DataType.String, 3))
            .Add(New FieldMapping("AgencyName", "AGENCYNAME", , , DataType.String, 50))
            ' The columns here are named COUNTYCODE and STATECODE, unlike COUNTYCD and STATECD in
            ' the other mappings, so the property names match theirs but the column names do not.
            .Add(New FieldMapping("CountyCode", "COUNTYCODE", , , DataType.String, 3))
            .Add(New FieldMapping("County", "COUNTYNAME", , , DataType.String, 3))
            .Add(New FieldMapping("OrganizationName", "ORGANIZATIONNAME", , , DataType.String, 80))
            .Add(New FieldMapping("ContactName", "CONTACTNAME", , , DataType.String, 50))
            .Add(New FieldMapping("Address1", "ADDRESS1", , , DataType.String, 50))
            .Add(New FieldMapping("Address2", "ADDRESS2", , , DataType.String, 50))
            .Add(New FieldMapping("City", "CITY", , , DataType.String, 30))
            .Add(New FieldMapping("StateCode", "STATECODE", , , DataType.String, 2))
            .Add(New FieldMapping("ZipCode", "ZIPCODE", , , DataType.String, 9))
            .Add(New FieldMapping("Telephone1", "TELEPHONE1", , , DataType.String, 10))
            .Add(New FieldMapping("Telephone2", "TELEPHONE2", , , DataType.String, 10))
            ' CreateUserId is the only audit field mapped here; there are no CreateDate,
            ' ModifyUserId or ModifyDate fields.
            .Add(New FieldMapping("CreateUserId", "CREATEUSERID", , , DataType.String, 20, FieldMapping.FieldTypeEnum.CreateUserId))
            ' Sort keys use property names: County here maps to column COUNTYNAME, so renaming the
            ' County property means updating this string.
            ob.Add("County", SortDirection.Ascending)
            ob.Add("OrganizationName", SortDirection.Ascending)

            .OrderBy = ob
        End With

        Return m
    End Function
End Class

End Namespace
