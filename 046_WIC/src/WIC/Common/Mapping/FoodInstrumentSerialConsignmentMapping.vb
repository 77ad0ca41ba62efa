' Maps serial consignment ranges to the FOODINSTRUMENTSERIALCONSIGNMENT table. It has the same
' columns as ConsignmentMapping plus ProgramCode and DeliverySystemType. GetMappings builds a new
' FieldMappings per call and attaches no value generators.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace WIC.Common.Mapping

    Public Class FoodInstrumentSerialConsignmentMapping
        Inherits MappingBase

        Public Shared Function GetMappings() As FieldMappings
            Dim fm As New FieldMappings

            With fm
                .TableName = "FOODINSTRUMENTSERIALCONSIGNMENT"
                ' Four entries are passed True as the third argument: MachineId, StartingId,
                ' ProgramCode and DeliverySystemType. The last two use mixed-case column names.
                .Add(New FieldMapping("MachineId", "MACHINEID", True, "String", DataType.String, 100))
                .Add(New FieldMapping("StartingId", "STARTINGID", True, "Decimal", DataType.Int32))
                .Add(New FieldMapping("ProgramCode", "ProgramCode", True, "String", DataType.String, 1))
                .Add(New FieldMapping("DeliverySystemType", "DeliverySystemType", True, "String", DataType.String, 1))
                ' EndingId and LastUsedId, like StartingId, pair a Decimal property type name with
                ' DataType.Int32.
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
