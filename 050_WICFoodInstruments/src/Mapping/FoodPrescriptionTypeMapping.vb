' Maps FOODPRESCRIPTIONTYPE, which holds only a generated id and the audit columns. GetMappings
' builds a ValueGenerator that, on add, calls GetNextFoodPrescriptionTypeId with the machine id
' instead of GetNextValue with a Keycode, and attaches it to FoodPrescriptionTypeId.
Imports WIC.Common

Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.FieldMapping
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping
    Public Class FoodPrescriptionTypeMapping
        Inherits MappingBase

        Public Shared Function GetMappings() As FieldMappings
            Dim mappings As New FieldMappings
            Dim gen As ValueGenerator

            gen = New ValueGenerator
            gen.By = ValueGenerator.Method.Function
            gen.Function = "GetNextFoodPrescriptionTypeId"
            ' Utilities.GetMachineId is called every time GetMappings runs. Unlike the other
            ' generators in this folder, this one has no Keycode and no ModifyUserId parameter.
            gen.Parameters.Add("MachineId", Utilities.GetMachineId())
            gen.Parameters.Add("FoodPrescriptionTypeId", "")
            gen.On = ValueGenerator.Mode.AddNew
            ' OutputPropertyName uses the mixed-case property spelling, where the other generators
            ' use the upper-case column name, and it matches the empty parameter above.
            gen.OutputPropertyName = "FoodPrescriptionTypeId"

            With mappings
                .TableName = "FOODPRESCRIPTIONTYPE"
                ' This is the only entry flagged True here, and it carries the generator.
                ' FoodPrescriptionMapping and FoodPrescriptionTypeItemMapping both declare a
                ' FOODPRESCRIPTIONTYPEID Int column of the same shape.
                .Add(New FieldMapping("FoodPrescriptionTypeId", "FOODPRESCRIPTIONTYPEID", True, "Int32", DataType.Int, 0, gen))
                .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.Char, 20, FieldMapping.FieldTypeEnum.Create))
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.CreateDate))
                .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.Char, 20, FieldMapping.FieldTypeEnum.Modify))
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.ModifyDate))
            End With
            Return mappings
        End Function
    End Class
End Namespace
