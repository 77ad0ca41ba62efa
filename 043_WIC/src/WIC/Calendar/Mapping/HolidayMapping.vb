' Maps the HOLIDAY table, where a holiday row is identified by agency, date and clinic together.
' Each row also holds a description and the usual create and modify audit columns.
Imports DRALENIA.BPDS.DataAccess

Namespace WIC.Calendar.Mapping
Public Class HolidayMapping
    Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

#Region "Methods"

    ''' <summary>
    ''' Get the consolidated field mappings for Holiday object
    ''' </summary>
    ''' <returns>mapping for the table HOLIDAY</returns>
    ''' <remarks></remarks>
    Public Shared Function GetMappings() As FieldMappings
        Dim mappings As New FieldMappings

        With mappings
            .TableName = "HOLIDAY"

            'primary key
            .Add(New FieldMapping("AgencyId", "AGENCYID", True, "String", DataType.nvarchar, 3))

            ' HolidayDate is also a key column, though it has no key comment beside it.
            .Add(New FieldMapping("HolidayDate", "HOLIDAYDATE", True, "Date", DataType.Datetime, 0))
            .Add(New FieldMapping("Description", "DESCRIPTION", False, "String", DataType.nvarchar, 50))

            .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.nvarchar, 20, FieldMapping.FieldTypeEnum.Create))
            .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.Datetime, 0, FieldMapping.FieldTypeEnum.CreateAudit))
            .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.nvarchar, 20, FieldMapping.FieldTypeEnum.Update))
            .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.Datetime, 0, FieldMapping.FieldTypeEnum.UpdateAudit))

            ' ClinicId, the third key column, is added after the audit columns rather than with
            ' the other keys. Like the ClinicId of the CLASSSCHEDULE and DEFAULTDURATION mappings,
            ' it maps to SERVICESITEID.
            .Add(New FieldMapping("ClinicId", "SERVICESITEID", True, "String", DataType.nvarchar, 3))
        End With

        Return mappings

    End Function

#End Region

End Class
End Namespace
