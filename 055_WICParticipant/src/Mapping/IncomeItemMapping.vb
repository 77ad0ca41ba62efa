' Maps income line items to the INCOMEITEM table, where StateWicId, ScreenDate and LineItemId
' carry the True flag. GetMappings first configures a value generator, then passes it to the
' LineItemId mapping in place of a field type. The generator's OutputPropertyName and the mapped
' property must therefore name the same property.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.Common

Namespace Mapping

    Public Class IncomeItemMapping
        Inherits MappingBase

        Public Shared Function GetMappings() As FieldMappings
            Dim fms As New FieldMappings
            Dim vg As New ValueGenerator

            vg.By = ValueGenerator.Method.Procedure
            vg.Function = "GetNextParticipantConsignmentId"
            ' GetMachineId is read each time GetMappings runs. The returned mappings carry the
            ' machine ID current at that moment, and an instance built earlier keeps its own
            ' value.
            vg.Parameters.Add("MachineId", Wic.Common.Utilities.GetMachineId)
            vg.Parameters.Add("LineItemId", String.Empty)
            vg.On = ValueGenerator.Mode.Always

            ' The output property, the second procedure parameter and the property mapped below
            ' with this generator all use the name LineItemId. The generator's On setting is
            ' Mode.Always.
            vg.OutputPropertyName = "LineItemId"

            With fms
                .TableName = "INCOMEITEM"
                .Add(New FieldMapping("StateWicId", "STATEWICID", True, "String", DataType.String, 8))
                .Add(New FieldMapping("ScreenDate", "SCREENDATE", True, "Date", DataType.Date, 0))
                ' LineItemId is an Int32 over a DataType.Deci column and takes vg where other
                ' numeric fields take FieldTypeEnum.Base.
                .Add(New FieldMapping("LineItemId", "LINEITEMID", True, "Int32", DataType.Deci, 0, vg))
                .Add(New FieldMapping("FrequencyCode", "FREQUENCY", False, "String", DataType.String, 1))
                .Add(New FieldMapping("Amount", "AMOUNT", False, "Decimal", DataType.Deci, 0, FieldMapping.FieldTypeEnum.Base))
                .Add(New FieldMapping("UpdateRecordCode", "UPDATERECORD", False, "String", DataType.String, 1))
                .Add(New FieldMapping("HoursPerWeek", "HOURSPERWEEK", False, "Int32", DataType.Deci, 0, FieldMapping.FieldTypeEnum.Base))
                .Add(New FieldMapping("Duration", "DURATION", False, "Int32", DataType.Deci, 0, FieldMapping.FieldTypeEnum.Base))
                .Add(New FieldMapping("ProofOfIncome", "PROOFOFINCOME", False, "String", DataType.String, 1))
                .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.CreateUser))
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.CreateDate))
                .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.ModifyUser))
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.ModifyDate))
            End With

            Return fms
        End Function

    End Class
End Namespace
