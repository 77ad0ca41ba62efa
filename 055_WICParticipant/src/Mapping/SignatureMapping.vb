' Maps electronic signatures to the RIGHTSESIGN table, with the key produced by a ValueGenerator.
' GetMappings first sets the generator to call GetNextRightsSignatureId on insert, with
' RIGHTSESIGNID named as its output. It then attaches the generator to the SignatureId mapping
' before adding the data and audit columns.
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping
Public Class SignatureMapping
    Inherits MappingBase

    Public Shared Function GetMappings() As FieldMappings

        Dim map As New FieldMappings
        Dim valueGenerator As New ValueGenerator
        With valueGenerator
            .By = ValueGenerator.Method.Function_Call
            .Function = "GetNextRightsSignatureId"

            ' The machine id is read once per GetMappings call, so each new map carries the value
            ' current at that moment. The RIGHTSESIGNID parameter starts as an empty string and is
            ' named again as the output property.
            .Parameters.Add("MachineId", WIC.Common.Utilities.GetMachineId)
            .Parameters.Add("RIGHTSESIGNID", String.Empty)
            .On = ValueGenerator.Mode.Insert
            .OutputPropertyName = "RIGHTSESIGNID"
        End With

        With map
            .TableName = "RIGHTSESIGN"
            .Add(New FieldMapping("SignatureId", "RIGHTSESIGNID", True, "Int32", DataType.Int32, 0, valueGenerator))
            .Add(New FieldMapping("SignedDateTime", "SIGNEDDTTM", False, "Date", DataType.Date))
            ' ESignature is given Integer.MaxValue as its size, unlike the fixed sizes of the
            ' other string columns.
            .Add(New FieldMapping("ESignature", "CSIGNATURE", False, "String", DataType.String, Integer.MaxValue))
            .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.CreateUser))
            .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.CreateDttm))
            .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.ModifyUser))
            .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.ModifyDttm))
        End With

        Return map
    End Function

End Class
End Namespace
