' Builds the field list that ties clinic property names to columns of the SERVICESITE table, with
' a .NET type name, a database type and a length for each. AgencyId and ClinicId are the two
' entries flagged True. Only the last four entries carry FieldTypeEnum audit tags, and results
' sort by agency and then by site. Each call returns a new FieldMappings.
Imports DRALENIA.BPDS.DataAccess


Namespace Mapping
    Public Class ClinicMapping
        Inherits Base.MappingBase

        Public Shared Overloads Function GetMappings() As FieldMappings
            Dim FieldMappings As New FieldMappings
            Dim obc As New OrderbyClause

            With FieldMappings
                .TableName = "SERVICESITE"

                .Add(New FieldMapping("AgencyId", "AGENCYID", True, "String", DataType.varchar, 3))
                ' The ClinicId property maps to the SERVICESITEID column, and ClinicName below
                ' maps to SERVICESITENAME.
                .Add(New FieldMapping("ClinicId", "SERVICESITEID", True, "String", DataType.varchar, 3))
                .Add(New FieldMapping("CountyCode", "COUNTYCD", False, "String", DataType.varchar, 3))
                .Add(New FieldMapping("AreaCode", "AREACODE", False, "String", DataType.varchar, 3))
                ' The single-character code columns are held as String properties, not enums.
                .Add(New FieldMapping("IssuanceFrequencyCode", "ISSUANCEFREQUENCY", False, "String", DataType.varchar, 1))
                .Add(New FieldMapping("FollowupMethodCode", "FOLLOWUPMETHOD", False, "String", DataType.varchar, 1))
                .Add(New FieldMapping("FollowupFrequencyCode", "FOLLOWUPFREQUENCY", False, "String", DataType.varchar, 1))
                .Add(New FieldMapping("IntroJuiceCode", "INTROJUICE", False, "String", DataType.varchar, 1))
                .Add(New FieldMapping("IntroCerealCode", "INTROCEREAL", False, "String", DataType.varchar, 1))
                ' ChecksRequired is the only integer mapping, an int with length 4.
                .Add(New FieldMapping("ChecksRequired", "CHECKSREQUIRED", False, "Int32", DataType.int, 4))
                .Add(New FieldMapping("DefaultLanguageCode", "DEFAULTLANGUAGE", False, "String", DataType.varchar, 1))
                ' IsCheckedOut is a Boolean kept in a one-character varchar column.
                .Add(New FieldMapping("IsCheckedOut", "CHECKEDOUT", False, "Boolean", DataType.varchar, 1))
                .Add(New FieldMapping("ClinicName", "SERVICESITENAME", False, "String", DataType.varchar, 50))
                .Add(New FieldMapping("Address", "ADDRESS", False, "String", DataType.varchar, 50))
                .Add(New FieldMapping("City", "CITY", False, "String", DataType.varchar, 30))
                .Add(New FieldMapping("StateCode", "STATECD", False, "String", DataType.varchar, 2))
                .Add(New FieldMapping("ZipCode", "ZIPCODE", False, "String", DataType.varchar, 9))
                .Add(New FieldMapping("Telephone", "TELEPHONE", False, "String", DataType.varchar, 20))
                .Add(New FieldMapping("CheckedoutStatusCode", "CHECKOUTSTATUS", False, "String", DataType.varchar, 1))
                .Add(New FieldMapping("CheckedoutUser", "CHECKOUTUSER", False, "String", DataType.varchar, 10))
                ' This date has no FieldTypeEnum tag, unlike the audit dates below.
                .Add(New FieldMapping("CheckedoutDate", "CHECKOUTDTTM", False, "Date", DataType.datetime, 0))

                .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.varchar, 20, FieldMapping.FieldTypeEnum.CreateUserId))
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.datetime, 0, FieldMapping.FieldTypeEnum.CreateDate))
                .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.varchar, 20, FieldMapping.FieldTypeEnum.ModifyUserId))
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.datetime, 0, FieldMapping.FieldTypeEnum.ModifyDate))

                ' Sorting uses AgencyID and ServiceSiteID, spellings that differ from the property
                ' names AgencyId and ClinicId; ServiceSiteID matches the column SERVICESITEID
                ' apart from case.
                obc.Add("AgencyID", SortDirection.Ascending)
                obc.Add("ServiceSiteID", SortDirection.Ascending)
                .OrderBy = obc

            End With
            Return FieldMappings
        End Function

    End Class
End Namespace
