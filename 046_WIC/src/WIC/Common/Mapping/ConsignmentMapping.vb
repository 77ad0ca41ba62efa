' Maps consignment records to the FOODINSTRUMENTCONSIGNMENT table. GetMappings returns a new
' FieldMappings on each call, and no entry in it has a value generator attached.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace WIC.Common.Mapping

    Public Class ConsignmentMapping
        Inherits MappingBase

        Public Shared Function GetMappings() As FieldMappings
            Dim fm As New FieldMappings

            With fm
                .TableName = "FOODINSTRUMENTCONSIGNMENT"
                ' MachineId and StartingId are the two entries passed True in the third argument;
                ' the rest take the default.
                .Add(New FieldMapping("MachineId", "MACHINEID", True, "String", DataType.String, 100))
                ' StartingId, EndingId and LastUsedId each pair a Decimal property type name with
                ' DataType.Int32 on the column side.
                .Add(New FieldMapping("StartingId", "STARTINGID", True, "Decimal", DataType.Int32))
                .Add(New FieldMapping("EndingId", "ENDINGID", , "Decimal", DataType.Int32))
                .Add(New FieldMapping("LastUsedId", "LASTUSEDID", , "Decimal", DataType.Int32))
                .Add(New FieldMapping("CreateUser", "CREATEUSERID", , "String", DataType.String, 20, FieldMapping.FieldTypeEnum.CreateUserId))
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", , "Date", DataType.Date, , FieldMapping.FieldTypeEnum.CreateDate))
                .Add(New FieldMapping("ModifyUser", "MODIFYUSERID", , "String", DataType.String, 20, FieldMapping.FieldTypeEnum.ModifyUserId))
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", , "Date", DataType.Date, , FieldMapping.FieldTypeEnum.ModifyDate))
            End With

            Return fm
        End Function

    End Class

End Namespace
