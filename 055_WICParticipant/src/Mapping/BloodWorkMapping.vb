' Maps blood test results in BLOODWORK, keyed on STATEWICID and RESULTDATE, so a participant has
' one row per result date. GetMappings returns a new FieldMappings with the key, the certification
' start date and four read-only measurement columns. It also includes exception reason and WIC
' status codes, a delayed flag, the four audit columns and the update code. Because the file
' imports DRALENIA.BPDS.DataAccess, FieldMapping and DataType need no prefix, while MappingBase is
' written in full.
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping

    Public Class BloodworkMapping
        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase
        Public Shared Function GetMappings() As FieldMappings
            Dim mappings As New FieldMappings
            With mappings
                .TableName = "BLOODWORK"
                .Add(New FieldMapping("StateWicId", "STATEWICID", True, GetType(String).Name, DataType.ftString, 8))
                .Add(New FieldMapping("ResultDate", "RESULTDATE", True, "Date", DataType.ftDate, 0))
                .Add(New FieldMapping("CertStartDate", "CERTSTARTDATE", False, "Date", DataType.ftDate, 0))
                ' Hematocrit and Hemoglobin are Decimal properties, and Lead and Ep below are
                ' Integer properties. All four carry length 0 and the read-only field type.
                .Add(New FieldMapping("Hematocrit", "HEMATOCRIT", False, GetType(Decimal).Name, DataType.ftInteger, 0, FieldMapping.FieldTypeEnum.ftReadOnly))
                .Add(New FieldMapping("Hemoglobin", "HEMOGLOBIN", False, GetType(Decimal).Name, DataType.ftInteger, 0, FieldMapping.FieldTypeEnum.ftReadOnly))
                .Add(New FieldMapping("Lead", "LEAD", False, GetType(Integer).Name, DataType.ftInteger, 0, FieldMapping.FieldTypeEnum.ftReadOnly))
                .Add(New FieldMapping("Ep", "EP", False, GetType(Integer).Name, DataType.ftInteger, 0, FieldMapping.FieldTypeEnum.ftReadOnly))
                .Add(New FieldMapping("ExceptionReasonCode", "EXCEPTIONREASON", False, GetType(String).Name, DataType.ftString, 1))
                .Add(New FieldMapping("WicStatusCode", "WICSTATUS", False, GetType(String).Name, DataType.ftString, 1))
                ' IsDelayed is a Boolean property kept in a one-character string column.
                .Add(New FieldMapping("IsDelayed", "DELAYEDBLOODWORK", False, GetType(Boolean).Name, DataType.ftString, 1))

                .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, GetType(String).Name, DataType.ftString, 20, FieldMapping.FieldTypeEnum.ftCreatedBy))
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.ftDate, 0, FieldMapping.FieldTypeEnum.ftCreated))
                .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, GetType(String).Name, DataType.ftString, 20, FieldMapping.FieldTypeEnum.ftModifiedBy))
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.ftDate, 0, FieldMapping.FieldTypeEnum.ftModified))
                .Add(New FieldMapping("UpdateRecordCode", "UPDATERECORD", False, GetType(String).Name, DataType.ftString, 1))
            End With
            Return mappings
        End Function
    End Class

End Namespace
