' Maps VENDORFINEVIOLATIONS rows, each linking a fine ID to a violation ID with occurrence,
' subsequent-period and amount values. GetMappings first builds a ValueGenerator that, on insert,
' calls the stored procedure GetNextValue with key code VendorFineViolations and the current user
' name. The generator writes its result to FineViolationID. It is attached to that field's
' mapping, and the rest of the fields follow the usual pattern.
#Region "Namespaces"

Imports DRALENIA.BPDS.DataAccess.Base

#End Region

#Region "FineViolationsMapping Class"

Namespace Mapping

Public Class FineViolationsMapping : Inherits MappingBase

    Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
        Dim vg As DRALENIA.BPDS.ValueGenerator
        Dim fms As New DRALENIA.BPDS.DataAccess.FieldMappings

        vg = New DRALENIA.BPDS.ValueGenerator
        vg.By = DRALENIA.BPDS.ValueGenerator.Method.StoredProcedure
        vg.Function = "GetNextValue"
        vg.Parameters.Add("keycode", "VendorFineViolations")
        ' The user name is read from the current thread's principal at the moment GetMappings
        ' runs, so each generator holds the name of whoever triggered that call.
        vg.Parameters.Add("ModifyUserId", System.Threading.Thread.CurrentPrincipal.Identity.Name)
        vg.Parameters.Add("FineViolationID", "")
        ' The generator runs only in Insert mode; updates leave FineViolationID as it is.
        vg.On = DRALENIA.BPDS.ValueGenerator.Mode.Insert
        ' This name matches the property name of the mapping below that the generator is attached
        ' to.
        vg.OutputPropertyName = "FineViolationID"
        With fms
            .TableName = "VENDORFINEVIOLATIONS"
            ' The generator is passed as the seventh argument, where the other mappings pass a
            ' FieldTypeEnum tag.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("FineViolationID", "FINEVIOLATIONID", True, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int32, 0, vg))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("FineID", "FINEID", , "Int32", DRALENIA.BPDS.DataAccess.DataType.Int32, 0))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ViolationID", "VIOLATIONID", , "Int32", DRALENIA.BPDS.DataAccess.DataType.Int32, 0))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Occurrence", "OCCURRENCE", , "Int32", DRALENIA.BPDS.DataAccess.DataType.Int32, 0))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("SubsequentPeriod", "SUBSEQUENTPERIOD", , "Int32", DRALENIA.BPDS.DataAccess.DataType.Int32, 0))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("FineAmount", "FINEAMOUNT", , "Decimal", DRALENIA.BPDS.DataAccess.DataType.Int32, 0))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateUserId", "CREATEUSERID", , , , 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.CreateUser))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateDttm", "CREATEDTTM", , "Date", DRALENIA.BPDS.DataAccess.DataType.Date, , DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.CreateDate))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyUserId", "MODIFYUSERID", , , , 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.LastUpdateUser))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyDttm", "MODIFYDTTM", , "Date", DRALENIA.BPDS.DataAccess.DataType.Date, , DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.LastUpdateDate))

        End With
        GetMappings = fms
    End Function

End Class

#End Region

End Namespace
