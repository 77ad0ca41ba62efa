' Builds the column mappings for the BUSINESSHOUR table, pairing each property with a column name,
' a flag, a type name, a data type and a length. The shared GetMappings function creates a new
' FieldMappings instance on each call, so callers never share one result.
Imports DRALENIA.BPDS.DataAccess

Namespace WIC.Calendar.Mapping
    Public Class BusinessHourMapping
        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

        ''' <summary>
        ''' Maps clinic hours on a business date. StartTime joins AgencyId, ClinicId and
        ''' BusinessDate among the fields flagged True.
        ''' </summary>
        Public Shared Function GetMappings() As FieldMappings
            Dim mappings As New FieldMappings()

            With mappings
                .TableName = "BUSINESSHOUR"
                .Add(New FieldMapping("AgencyId", "AGENCYID", True, "String", DataType.String, 3))
                ' The ClinicId property is stored in the SERVICESITEID column, so the property and
                ' column names differ here.
                .Add(New FieldMapping("ClinicId", "SERVICESITEID", True, "String", DataType.String, 3))
                ' Date fields pass a length of zero, unlike the string fields.
                .Add(New FieldMapping("BusinessDate", "BUSINESSDATE", True, "Date", DataType.DateTime, 0))
                ' Times are four-character strings, not DateTime values. EndTime is not flagged.
                .Add(New FieldMapping("StartTime", "STARTTIME", True, "String", DataType.String, 4))
                .Add(New FieldMapping("EndTime", "ENDTIME", False, "String", DataType.String, 4))
                ' The last four fields add a FieldTypeEnum value naming their role as create or
                ' modify user or date.
                .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.CreateUser))
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.CreateDate))
                .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.ModifyUser))
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.ModifyDate))
            End With

            Return mappings
        End Function

    End Class
End Namespace
