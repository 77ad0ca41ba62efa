' Maps the DEFAULTDURATION table, which stores one duration value per agency, clinic and
' appointment type. The three key columns together identify a row. The remaining columns hold the
' duration and the create and modify audit data.
Imports DRALENIA.BPDS.DataAccess

Namespace WIC.Calendar.Mapping
Public Class DefaultDurationMapping
    Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase


    ''' <summary>
    ''' Get the consolidated field mappings for Default Duration object
    ''' </summary>
    ''' <returns>mapping for the table DEFAULTDURATION</returns>
    ''' <remarks></remarks>
    Public Shared Function GetMappings() As FieldMappings
        Dim mappings As New FieldMappings

        With mappings
            ' AgencyId, ClinicId and AppointmentTypeId are all flagged as key, so two rows may
            ' share any one or two of them but not all three.
            .TableName = "DEFAULTDURATION"

            'primary key
            .Add(New FieldMapping("AgencyId", "AGENCYID", True, "String", DataType.nvarchar, 3))

            'primary key
            .Add(New FieldMapping("ClinicId", "SERVICESITEID", True, "String", DataType.nvarchar, 3))

            'primary key
            .Add(New FieldMapping("AppointmentTypeId", "APPOINTMENTTYPEID", True, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Integer))

            ' The Duration property reads and writes the DEFAULTDURATION column, whose name
            ' matches the table rather than the property.
            .Add(New FieldMapping("Duration", "DEFAULTDURATION", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Integer))


            ' The audit properties here are named CreateUser and ModifyUser, without the Id suffix
            ' used by the other calendar mappings. A class bound to this mapping must expose those
            ' names.
            .Add(New FieldMapping("CreateUser", "CREATEUSERID", False, "String", DataType.nvarchar, 20, FieldMapping.FieldTypeEnum.Create))
            .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.Datetime, 0, FieldMapping.FieldTypeEnum.CreateAudit))
            .Add(New FieldMapping("ModifyUser", "MODIFYUSERID", False, "String", DataType.nvarchar, 20, FieldMapping.FieldTypeEnum.Update))
            .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.Datetime, 0, FieldMapping.FieldTypeEnum.UpdateAudit))

        End With

        Return mappings

    End Function

End Class
End Namespace
