' Maps the BankExceptionHistory table, which repeats the BANKEXCEPTIONS columns and adds ActionID,
' SerialNoPostedTo and four Archived audit columns. Its own BankExceptionHistoryID comes from
' GetNextValue under a separate keycode. LOGID is a plain column that nothing in this mapping
' fills, so the code writing a history row must set it. The row's own audit columns carry the
' CreateUser, CreateDate, ModifyUser and ModifyDate tags. The Archived columns are ordinary fields
' that hold whatever the caller assigns.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping

    ''' <summary>
    ''' field mappings for BankExceptionHistory table
    ''' </summary>
    ''' <remarks></remarks>
    Public Class BankExceptionHistoryMapping
        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

        Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings

            Dim theFieldMappings As New DRALENIA.BPDS.DataAccess.FieldMappings

            ' This generator is configured like the BANKEXCEPTIONS one but with keycode
            ' BankExceptionHistory and output property BankExceptionHistoryId. It runs in Add mode
            ' and reads the thread's user name at the time GetMappings is called.
            Dim historyIdGen As New ValueGenerator
            With historyIdGen
                .By = ValueGenerator.Method.Function
                .Function = "GetNextValue"
                .Parameters.Add("keycode", "BankExceptionHistory")
                .Parameters.Add("ModifyUserId", System.Threading.Thread.CurrentPrincipal.Identity.Name)
                .Parameters.Add("BankExceptionHistoryId", "")
                .On = ValueGenerator.Mode.Add
                .OutputPropertyName = "BankExceptionHistoryId"
            End With

            With theFieldMappings
                .TableName = "BankExceptionHistory"
                ' BankExceptionHistoryID is the only mapping here flagged True in the third
                ' argument, and the only one given a generator.
                .Add(New DataAccess.FieldMapping("BankExceptionHistoryID", "BankExceptionHistoryID", True, "Int32", DataAccess.DataType.Decimal, 0, historyIdGen))
                .Add(New DataAccess.FieldMapping("ActionID", "ActionID", False, "String", DataAccess.DataType.String, 8))
                ' LOGID has no generator and no tag here, unlike in the BANKEXCEPTIONS mapping. A
                ' history row therefore keeps whatever LOGID value the caller puts on the object.
                .Add(New DataAccess.FieldMapping("LOGID", "LOGID", False, "Int32", DataAccess.DataType.Decimal, 0))
                .Add(New DataAccess.FieldMapping("SERIALNO", "SERIALNO", False, "String", DataAccess.DataType.String, 8))
                ' SerialNoPostedTo uses the same length of 8 as SERIALNO, so a serial number
                ' copied between the two always fits.
                .Add(New DataAccess.FieldMapping("SerialNoPostedTo", "SerialNoPostedTo", False, "String", DataAccess.DataType.String, 8))
                .Add(New DataAccess.FieldMapping("PAIDDATE", "PAIDDATE", False, "Date", DataAccess.DataType.DateTime, 0))
                .Add(New DataAccess.FieldMapping("PAIDAMT", "PAIDAMT", False, "Decimal", DataAccess.DataType.Decimal, 0, DataAccess.FieldMapping.FieldTypeEnum.NullEmptyStringConvert))
                .Add(New DataAccess.FieldMapping("REJECTIONDATE", "REJECTIONDATE", False, "Date", DataAccess.DataType.DateTime, 0))
                .Add(New DataAccess.FieldMapping("REJECTIONCODE", "REJECTIONCODE", False, "String", DataAccess.DataType.String, 2))
                .Add(New DataAccess.FieldMapping("PRESENTMENTAMT", "PRESENTMENTAMT", False, "Decimal", DataAccess.DataType.Decimal, 0, DataAccess.FieldMapping.FieldTypeEnum.NullEmptyStringConvert))
                .Add(New DataAccess.FieldMapping("STAMPNUMBER", "STAMPNUMBER", False, "String", DataAccess.DataType.String, 7))
                .Add(New DataAccess.FieldMapping("ERRORMSGID", "ERRORMSGID", False, "String", DataAccess.DataType.String, 10))
                .Add(New DataAccess.FieldMapping("PROGRAMCODE", "PROGRAMCODE", False, "String", DataAccess.DataType.String, 1))
                .Add(New DataAccess.FieldMapping("PAIDIND", "PAIDIND", False, "String", DataAccess.DataType.String, 1))
                .Add(New DataAccess.FieldMapping("REAPPLYIND", "REAPPLYIND", False, "String", DataAccess.DataType.String, 1))
                .Add(New DataAccess.FieldMapping("BankFileName", "BankFileName", False, "String", DataAccess.DataType.String, 50))
                .Add(New DataAccess.FieldMapping("ConsignmentMachineId", "ConsignmentMachineId", False, "String", DataAccess.DataType.String, 50))
                ' The four Archived columns have no FieldTypeEnum tag, so the create and modify
                ' stamps are applied only to the CREATEUSERID, CREATEDTTM, MODIFYUSERID and
                ' MODIFYDTTM columns below.
                .Add(New DataAccess.FieldMapping("ArchivedCREATEUSERID", "ArchivedCREATEUSERID", False, "String", DataAccess.DataType.String, 20))
                .Add(New DataAccess.FieldMapping("ArchivedCREATEDTTM", "ArchivedCREATEDTTM", False, "Date", DataAccess.DataType.DateTime, 0))
                .Add(New DataAccess.FieldMapping("ArchivedMODIFYUSERID", "ArchivedMODIFYUSERID", False, "String", DataAccess.DataType.String, 20))
                .Add(New DataAccess.FieldMapping("ArchivedMODIFYDTTM", "ArchivedMODIFYDTTM", False, "Date", DataAccess.DataType.DateTime, 0))
                ' The audit mappings use the same property names and tags as BANKEXCEPTIONS:
                ' CreateDate maps to CREATEDTTM and ModifyDate maps to MODIFYDTTM.
                .Add(New DataAccess.FieldMapping("CREATEUSERID", "CREATEUSERID", False, "String", DataAccess.DataType.String, 20, DataAccess.FieldMapping.FieldTypeEnum.CreateUser))
                .Add(New DataAccess.FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataAccess.DataType.DateTime, 0, DataAccess.FieldMapping.FieldTypeEnum.CreateDate))
                .Add(New DataAccess.FieldMapping("MODIFYUSERID", "MODIFYUSERID", False, "String", DataAccess.DataType.String, 20, DataAccess.FieldMapping.FieldTypeEnum.ModifyUser))
                .Add(New DataAccess.FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataAccess.DataType.DateTime, 0, DataAccess.FieldMapping.FieldTypeEnum.ModifyDate))
                .Add(New DataAccess.FieldMapping("Active", "Active", False, "String", DataAccess.DataType.String, 1))
            End With

            Return theFieldMappings

        End Function

    End Class

End Namespace
