' Describes how the BANKEXCEPTIONS table maps to object properties, as a FieldMappings list that
' GetMappings builds fresh on every call. Its LOGID column is filled by a ValueGenerator that
' calls the database function GetNextValue in Add mode. The four audit columns carry CreateUser,
' CreateDate, ModifyUser and ModifyDate tags instead of values set here. Nothing is cached, so the
' user name handed to the generator is the one the calling thread's principal holds at that
' moment.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping

    ''' <summary>
    ''' field mappings for BANKEXCEPTION table
    ''' </summary>
    ''' <remarks></remarks>
    Public Class BANKEXCEPTIONMapping
        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

        Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings

            Dim theFieldMappings As New DRALENIA.BPDS.DataAccess.FieldMappings

            ' The generator passes three parameters to GetNextValue: keycode BankExceptionId to
            ' choose the counter, the current user as ModifyUserId, and an empty LOGID. It writes
            ' its output back to the LOGID property.
            Dim logIdGen As New ValueGenerator
            With logIdGen
                .By = ValueGenerator.Method.Function
                .Function = "GetNextValue"
                .Parameters.Add("keycode", "BankExceptionId")
                ' Identity.Name is read once per GetMappings call. A thread whose principal has no
                ' name passes an empty string here, because this mapping has no BATCHUSER
                ' fallback.
                .Parameters.Add("ModifyUserId", System.Threading.Thread.CurrentPrincipal.Identity.Name)
                .Parameters.Add("LOGID", "")
                .On = ValueGenerator.Mode.Add
                .OutputPropertyName = "LOGID"
            End With

            With theFieldMappings
                .TableName = "BANKEXCEPTIONS"
                ' LOGID is the only mapping here with True in the third argument, and the only one
                ' that carries a generator.
                .Add(New DataAccess.FieldMapping("LOGID", "LOGID", True, "Int32", DataAccess.DataType.Decimal, 0, logIdGen))
                .Add(New DataAccess.FieldMapping("SERIALNO", "SERIALNO", False, "String", DataAccess.DataType.String, 8))
                .Add(New DataAccess.FieldMapping("PAIDDATE", "PAIDDATE", False, "Date", DataAccess.DataType.DateTime, 0))
                ' PAIDAMT and PRESENTMENTAMT are the only columns in this list tagged
                ' NullEmptyStringConvert. The LOGID decimal has no such tag.
                .Add(New DataAccess.FieldMapping("PAIDAMT", "PAIDAMT", False, "Decimal", DataAccess.DataType.Decimal, 0, DataAccess.FieldMapping.FieldTypeEnum.NullEmptyStringConvert))
                .Add(New DataAccess.FieldMapping("REJECTIONDATE", "REJECTIONDATE", False, "Date", DataAccess.DataType.DateTime, 0))
                .Add(New DataAccess.FieldMapping("REJECTIONCODE", "REJECTIONCODE", False, "String", DataAccess.DataType.String, 2))
                .Add(New DataAccess.FieldMapping("PRESENTMENTAMT", "PRESENTMENTAMT", False, "Decimal", DataAccess.DataType.Decimal, 0, DataAccess.FieldMapping.FieldTypeEnum.NullEmptyStringConvert))
                .Add(New DataAccess.FieldMapping("STAMPNUMBER", "STAMPNUMBER", False, "String", DataAccess.DataType.String, 7))
                .Add(New DataAccess.FieldMapping("ERRORMSGID", "ERRORMSGID", False, "String", DataAccess.DataType.String, 10))
                .Add(New DataAccess.FieldMapping("PROGRAMCODE", "PROGRAMCODE", False, "String", DataAccess.DataType.String, 1))
                .Add(New DataAccess.FieldMapping("PAIDIND", "PAIDIND", False, "String", DataAccess.DataType.String, 1))
                .Add(New DataAccess.FieldMapping("REAPPLYIND", "REAPPLYIND", False, "String", DataAccess.DataType.String, 1))
                .Add(New DataAccess.FieldMapping("CREATEUSERID", "CREATEUSERID", False, "String", DataAccess.DataType.String, 20, DataAccess.FieldMapping.FieldTypeEnum.CreateUser))
                ' The property names CreateDate and ModifyDate differ from their columns
                ' CREATEDTTM and MODIFYDTTM. Object-side code must use the property names, while
                ' SQL must use the column names.
                .Add(New DataAccess.FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataAccess.DataType.DateTime, 0, DataAccess.FieldMapping.FieldTypeEnum.CreateDate))
                .Add(New DataAccess.FieldMapping("MODIFYUSERID", "MODIFYUSERID", False, "String", DataAccess.DataType.String, 20, DataAccess.FieldMapping.FieldTypeEnum.ModifyUser))
                .Add(New DataAccess.FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataAccess.DataType.DateTime, 0, DataAccess.FieldMapping.FieldTypeEnum.ModifyDate))
                .Add(New DataAccess.FieldMapping("BankFileName", "BankFileName", False, "String", DataAccess.DataType.String, 50))
                .Add(New DataAccess.FieldMapping("ConsignmentMachineId", "ConsignmentMachineId", False, "String", DataAccess.DataType.String, 50))
                .Add(New DataAccess.FieldMapping("Active", "Active", False, "String", DataAccess.DataType.String, 1))
            End With

            Return theFieldMappings

        End Function

    End Class

End Namespace
