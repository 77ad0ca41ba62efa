' Builds the field mappings that tie the RedeemedHeldReciept table's columns to properties of the
' same names, plus four audit columns whose property names differ from their column names. A
' ValueGenerator is set up first and handed to the id mapping, so on insert the id comes from the
' GetNextRedeemedHeldRecieptId function, called with the current machine id, into the
' RedeemedHeldRecieptId property.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess.FieldMapping
Imports WIC.Common

Namespace Mapping

    Public Class RedeemedHeldRecieptMapping

        Inherits MappingBase


        Public Shared Function GetMappings() As FieldMappings
            Dim oMappings As New FieldMappings

            ' Set up before the mapping list because it must already be complete when it is passed
            ' to the id mapping below.
            Dim severalKeyGenerator As New ValueGenerator

            With severalKeyGenerator
                .By = ValueGenerator.Method.Function
                .Function = "GetNextRedeemedHeldRecieptId"
                ' The machine id is read once, when GetMappings runs, and is stored as a fixed
                ' parameter value.
                .Parameters.Add("MachineId", Common.Utilities.GetMachineId())
                .Parameters.Add("RedeemedHeldRecieptId", "")
                .On = ValueGenerator.Mode.Insert
                ' Matches the property name given to the id mapping below.
                .OutputPropertyName = "RedeemedHeldRecieptId"
            End With

            With oMappings
                .TableName = "RedeemedHeldReciept"

                ' This is the only entry that passes True as the third argument and the only one
                ' that carries the generator. Int32 and Date entries pass 0 as the length, and
                ' String entries pass a size such as 8 or 20.
                .Add(New FieldMapping("RedeemedHeldRecieptId", "RedeemedHeldRecieptId", True, "Int32", DataType.INT32, 0, severalKeyGenerator))
                .Add(New FieldMapping("HouseholdID", "HouseholdID", False, "String", DataType.STRING, 8))
                .Add(New FieldMapping("STATEWICID", "STATEWICID", False, "String", DataType.STRING, 8))
                .Add(New FieldMapping("BenefitNumber", "BenefitNumber", False, "String", DataType.STRING, 8))
                .Add(New FieldMapping("UPCCD", "UPCCD", False, "String", DataType.STRING, 20))
                .Add(New FieldMapping("DISTRIBUTIONITEMID", "DISTRIBUTIONITEMID", False, "Int32", DataType.INT32, 0))
                .Add(New FieldMapping("ITEMPRICE", "ITEMPRICE", False, "Int32", DataType.INT32, 0))
                .Add(New FieldMapping("ITEMWeight", "ITEMWeight", False, "Int32", DataType.INT32, 0))
                ' Audit columns are tagged with FieldTypeEnum values, and their property names
                ' differ from their columns, e.g. CreateDate maps to CREATEDTTM.
                .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.STRING, 20, FieldMapping.FieldTypeEnum.CREATEUSERID))
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DATE, 0, FieldMapping.FieldTypeEnum.CREATEDATE))
                .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.STRING, 20, FieldMapping.FieldTypeEnum.MODIFYUSERID))
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DATE, 0, FieldMapping.FieldTypeEnum.MODIFYDATE))

            End With
            Return oMappings
        End Function
    End Class

End Namespace
