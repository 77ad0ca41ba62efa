' Builds a new FieldMappings for the BankExceptions table on each call, pairing each property name
' with a column name, a flag, a type name, a DataType and a length. The ReportingPeriod and
' ProgramCode entries come first and pass True in the third argument. The four audit entries close
' the list and pass False there. Their FieldTypeEnum values mark which columns hold the creating
' or updating user and time.
Imports DRALENIA.BPDS.DataAccess
Imports System.Threading

Namespace Mapping
''' <summary>
''' Maps BankReconciliationItem properties (first argument) to BankExceptions columns (second
''' argument).
''' </summary>
Public Class BankReconciliationItemMapping
    Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

    ''' <summary>
    ''' A new FieldMappings is created on every call, so changes a caller makes to the result do not
    ''' affect what later callers receive.
    ''' </summary>
    Public Shared Function GetMappings() As FieldMappings
        Dim mappings As FieldMappings = New FieldMappings()
        Dim gen As DRALENIA.BPDS.ValueGenerator = New DRALENIA.BPDS.ValueGenerator

        gen.By = DRALENIA.BPDS.ValueGenerator.Method.Database
        gen.Function = "GetNextValue"
        gen.Parameters.Add("Keycode", "BankException")
        gen.Parameters.Add("ModifyUserId", Thread.CurrentPrincipal.Identity.Name)
        gen.Parameters.Add("BankExceptionId`", "")
        gen.On = DRALENIA.BPDS.ValueGenerator.Mode.Load
        gen.OutputPropertyName = "LogId"
        With mappings
            .TableName = "BankExceptions"
            ' ReportingPeriod holds 6 characters and ProgramCode holds 1; values must fit these
            ' lengths.
            .Add(New FieldMapping("ReportingPeriod", "ReportingPeriod", True, "String", DataType.String, 6))
            .Add(New FieldMapping("ProgramCode", "ProgramCode", True, "String", DataType.String, 1))
            ' The AmountPaid property maps to the differently named PAIDTOTAL column.
            .Add(New FieldMapping("AmountPaid", "PAIDTOTAL", False, "Decimal", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.Keycode))
            ' Each user id column is limited to 20 characters, while the Decimal and DateTime
            ' columns pass 0 as their length.
            .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.Create))
            .Add(New FieldMapping("CreateDTTM", "CREATEDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.CreateDate))
            .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.Update))
            .Add(New FieldMapping("ModifyDTTM", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.UpdateDate))

        End With
        Return mappings

    End Function


End Class

End Namespace
