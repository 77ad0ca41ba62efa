' Builds the field list that ties property names to columns of the AGENCY table, with a .NET type
' name, a database type and a length for each. AgencyId is the only entry flagged True, the four
' audit entries carry FieldTypeEnum tags for create and modify user and date, and results are
' ordered by Name. Each call returns a new FieldMappings.
Imports DRALENIA.BPDS.DataAccess


Namespace Mapping
    Public Class AgencyMapping
        Inherits Base.MappingBase

        Public Shared Overloads Function GetMappings() As FieldMappings

            Dim FieldMappings As New FieldMappings
            Dim obc As New OrderbyClause

            With FieldMappings
                .TableName = "AGENCY"

                .Add(New FieldMapping("AgencyId", "AGENCYID", True, "String", DataType.varchar, 3))
                .Add(New FieldMapping("FairHearingOfficerName", "FAIRHEARINGOFFICERNAME", False, "String", DataType.varchar, 50))
                .Add(New FieldMapping("FairHearingOfficerTelephone", "FAIRHEARINGOFFICERTELEPHONE", False, "String", DataType.varchar, 10))
                .Add(New FieldMapping("Name", "NAME", False, "String", DataType.varchar, 50))
                .Add(New FieldMapping("Address", "ADDRESS", False, "String", DataType.varchar, 50))
                .Add(New FieldMapping("City", "CITY", False, "String", DataType.varchar, 30))
                ' Property name and column name differ here (Zip to ZIPCODE), as with the two
                ' RequireMedical columns below.
                .Add(New FieldMapping("Zip", "ZIPCODE", False, "String", DataType.varchar, 9))
                .Add(New FieldMapping("Telephone", "TELEPHONE", False, "String", DataType.varchar, 20))
                ' These Boolean properties are stored in one-character varchar columns.
                .Add(New FieldMapping("IsRequireClinic", "RequireMedicalClinic", False, "Boolean", DataType.varchar, 1))
                .Add(New FieldMapping("IsRequireProvider", "RequireMedicalProvider", False, "Boolean", DataType.varchar, 1))
                .Add(New FieldMapping("IsHiddenAgency", "HIDDENAGENCY", False, "Boolean", DataType.varchar, 1))
                .Add(New FieldMapping("IsStatewide", "STATEWIDE", False, "Boolean", DataType.varchar, 1))
                .Add(New FieldMapping("StateCD", "STATECD", False, "String", DataType.varchar, 2))

                .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.varchar, 20, FieldMapping.FieldTypeEnum.CreateUserId))
                ' Datetime mappings pass 0 as the length.
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.datetime, 0, FieldMapping.FieldTypeEnum.CreateDate))
                .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.varchar, 20, FieldMapping.FieldTypeEnum.ModifyUserId))
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.datetime, 0, FieldMapping.FieldTypeEnum.ModifyDate))

                ' Name ascending is the only sort key, so agencies with equal names come back in
                ' no set order.
                obc.Add("Name", SortDirection.Ascending)
                .OrderBy = obc


            End With
            Return FieldMappings

        End Function

    End Class
End Namespace
