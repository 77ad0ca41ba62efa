' Maps a food instrument print record onto the FOODINSTRUMENTPRINT table, tying each print to an
' instrument, a reason, the printing machine and user, and bank routing details. GetMappings
' builds a ValueGenerator inside the With block that calls GetNextFoodInstrumentPrintId with this
' machine's id. It attaches that generator to the key mapping in place of a field kind.
Imports DRALENIA.BPDS.Utilities
Imports WIC.Common
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS

Namespace Mapping
Public Class FoodInstrumentPrintMapping
    Inherits MappingBase

#Region " Map "


    Public Shared Function GetMappings() As FieldMappings

        Dim fiMaps As New FieldMappings

        With fiMaps
            .TableName = "FOODINSTRUMENTPRINT"

            'Add a value generator to generate FoodInstrumentPrintID
            Dim FoodInstrumentPrintWrite As New ValueGenerator
            FoodInstrumentPrintWrite.By = ValueGenerator.Method.Sql
            FoodInstrumentPrintWrite.Function = "GetNextFoodInstrumentPrintId"
            ' The machine id is read from WIC.Common.Utilities.GetMachineId when GetMappings runs.
            ' The output parameter and OutputPropertyName both name FoodInstrumentPrintId.
            FoodInstrumentPrintWrite.Parameters.Add("MachineId", WIC.Common.Utilities.GetMachineId())
            FoodInstrumentPrintWrite.Parameters.Add("FoodInstrumentPrintId", "")
            FoodInstrumentPrintWrite.On = ValueGenerator.Mode.Read
            FoodInstrumentPrintWrite.OutputPropertyName = "FoodInstrumentPrintId"


            'PK
            .Add(New FieldMapping("FoodInstrumentPrintId", "FOODINSTRUMENTPRINTID", True, "Int32", DataType.Decimal, 0, FoodInstrumentPrintWrite))

            'Attributes
            .Add(New FieldMapping("FoodInstrumentId", "FOODINSTRUMENTID", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.Numeric))
            .Add(New FieldMapping("PrintReason", "PRINTREASON", False, "String", DataType.String, 2))
            ' MachineId is also stored as a column of up to 100 characters. UserId is sized up to
            ' 20, the same width as the audit user columns.
            .Add(New FieldMapping("MachineId", "MACHINEID", False, "String", DataType.String, 100))
            .Add(New FieldMapping("UserId", "USERID", False, "String", DataType.String, 20))
            ' SerialNumber is an Int32 held in a decimal column tagged Numeric.
            .Add(New FieldMapping("SerialNumber", "SERIALNO", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.Numeric))
            .Add(New FieldMapping("BankTransitNumber", "BANKTRANSITNUMBER", False, "String", DataType.String, 25))
            .Add(New FieldMapping("AccountNumber", "ACCOUNTNUMBER", False, "String", DataType.String, 25))

            'Audit
            .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.AuditCreateUser))
            .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.AuditCreateDate))
            .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.AuditWriteUser))
            .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.AuditWriteDate))

        End With
        Return fiMaps
    End Function

#End Region
End Class
End Namespace
