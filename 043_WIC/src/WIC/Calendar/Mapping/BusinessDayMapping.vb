' Maps the BUSINESSDAY table's agency, site, date and note columns, plus four FieldTypeEnum-tagged
' audit columns, to properties for the data-access layer.
Imports DRALENIA.BPDS.DataAccess

Namespace WIC.Calendar.Mapping
    Public Class BusinessDayMapping
        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

        Public Shared Function GetMappings() As FieldMappings
            Dim mappings As New FieldMappings()

            With mappings
                .TableName = "BUSINESSDAY"
                ' These three entries are the only ones passing True as the third argument. None
                ' has a value generator, so nothing in this mapping produces a value for AgencyId,
                ' ClinicId or BusinessDate.
                .Add(New FieldMapping("AgencyId", "AGENCYID", True, "String", DataType.String, 3))
                ' The property is named ClinicId but the column is SERVICESITEID, so renaming
                ' either side means changing only the matching argument here.
                .Add(New FieldMapping("ClinicId", "SERVICESITEID", True, "String", DataType.String, 3))
                .Add(New FieldMapping("BusinessDate", "BUSINESSDATE", True, "Date", DataType.DateTime, 0))
                ' NoteText allows 4000 characters, far wider than any other column in this
                ' mapping.
                .Add(New FieldMapping("NoteText", "NOTETEXT", False, "String", DataType.String, 4000))
                .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.CreateUser))
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.CreateDate))
                .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.ModifyUser))
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.ModifyDate))
            End With

            Return mappings
        End Function

    End Class
End Namespace
