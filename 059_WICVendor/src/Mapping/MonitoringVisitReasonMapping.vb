' Maps a monitoring-visit reason object onto the MONITORINGVISITREASON table. GetMappings builds a
' new FieldMappings on each call and fills it with seven entries, one per column. Each entry pairs
' a property name with a column name, a Boolean flag, a type name, a DataType and, for strings, a
' length.
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping

    Public Class MonitoringVisitReasonMapping
        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

        Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings

            Dim mappings As New FieldMappings
            With mappings
                .TableName = "MONITORINGVISITREASON"
                ' MonitoringVisitId and ReasonCode are the only two entries whose Boolean argument
                ' is True, and only the first also carries PrimaryKeyOnly.
                .Add(New FieldMapping("MonitoringVisitId", "MONITORINGVISITID", True, "Int32", DataType.Int32, , FieldMapping.FieldTypeEnum.PrimaryKeyOnly))
                .Add(New FieldMapping("ReasonCode", "REASONCODE", True, "String", DataType.String, 3))
                .Add(New FieldMapping("UpdateRecordCode", "UPDATERECORD", False, "String", DataType.String, 1))
                ' The last four entries carry the CreateUser, CreateDate, ModifiedUser and
                ' ModifiedDate markers, and both user columns allow 20 characters.
                .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.CreateUser))
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.Datetime, , FieldMapping.FieldTypeEnum.CreateDate))
                .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.ModifiedUser))
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.Datetime, , FieldMapping.FieldTypeEnum.ModifiedDate))

            End With

            Return mappings

        End Function
    End Class


End Namespace
