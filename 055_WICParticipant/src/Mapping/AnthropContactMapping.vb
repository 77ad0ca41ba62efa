' Maps anthropometric measurement rows in ANTHROPCONTACT, keyed on STATEWICID and MEASUREMENTDATE,
' so a participant has one row per measurement date. GetMappings returns a new FieldMappings with
' the key and the certification start date. It also holds length and weight, each split into two
' integer columns, plus recumbent and do-not-plot flags and incorrect-reason and WIC status codes.
' The four audit columns follow, then the update code and measurement source. Only the larger part
' of each measurement pair is read-only.
Namespace Mapping

#Region "-------------------------- AnthropContactMapping -------------------------------"

Public Class AnthropContactMapping
    Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase
    Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
        Dim mappings As New DRALENIA.BPDS.DataAccess.FieldMappings
        With mappings
            .TableName = "ANTHROPCONTACT"
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("StateWicId", "STATEWICID", True, GetType(String).Name, DRALENIA.BPDS.DataAccess.DataType.ftString, 8))
            ' GetType(DateTime).Name yields "DateTime", so this key passes a different type name
            ' from the literal "Date" used by every other date column here.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("MeasurementDate", "MEASUREMENTDATE", True, GetType(DateTime).Name, DRALENIA.BPDS.DataAccess.DataType.ftDate, 0))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CertificationStartDate", "CERTSTARTDATE", False, "Date", DRALENIA.BPDS.DataAccess.DataType.ftDate, 0))
            ' LengthInches has length 3 and the read-only field type, while LengthEighths has
            ' length 0 and no field type. WeightPounds and WeightOunces follow the same read-only
            ' split, but both have length 0.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("LengthInches", "LENGTHINCHES", False, GetType(Integer).Name, DRALENIA.BPDS.DataAccess.DataType.ftInteger, 3, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.ftReadOnly))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("LengthEighths", "LENGTHEIGHTHS", False, GetType(Integer).Name, DRALENIA.BPDS.DataAccess.DataType.ftInteger, 0))
            ' WasRecumbent is a Boolean property kept in a one-character string column, and so is
            ' DoNotPlot further down.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("WasRecumbent", "RECUMBENT", False, GetType(Boolean).Name, DRALENIA.BPDS.DataAccess.DataType.ftString, 1))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("WeightPounds", "WEIGHTPOUNDS", False, GetType(Integer).Name, DRALENIA.BPDS.DataAccess.DataType.ftInteger, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.ftReadOnly))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("WeightOunces", "WEIGHTOUNCES", False, GetType(Integer).Name, DRALENIA.BPDS.DataAccess.DataType.ftInteger, 0))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("IncorrectReasonCode", "INCORRECTREASON", False, GetType(String).Name, DRALENIA.BPDS.DataAccess.DataType.ftString, 1))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("WicStatusCode", "WICSTATUS", False, GetType(String).Name, DRALENIA.BPDS.DataAccess.DataType.ftString, 1))

            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateUserId", "CREATEUSERID", False, GetType(String).Name, DRALENIA.BPDS.DataAccess.DataType.ftString, 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.ftCreatedBy))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DRALENIA.BPDS.DataAccess.DataType.ftDate, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.ftCreated))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyUserId", "MODIFYUSERID", False, GetType(String).Name, DRALENIA.BPDS.DataAccess.DataType.ftString, 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.ftModifiedBy))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DRALENIA.BPDS.DataAccess.DataType.ftDate, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.ftModified))
            ' UpdateRecordCode, MeasurementSource and DoNotPlot come after the audit columns but
            ' are ordinary data fields with no field type.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("UpdateRecordCode", "UPDATERECORD", False, GetType(String).Name, DRALENIA.BPDS.DataAccess.DataType.ftString, 1))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("MeasurementSource", "MEASUREMENTSOURCE", False, GetType(String).Name, DRALENIA.BPDS.DataAccess.DataType.ftString, 2))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("DoNotPlot", "DONOTPLOT", False, GetType(Boolean).Name, DRALENIA.BPDS.DataAccess.DataType.ftString, 1))
        End With

        Return mappings
    End Function
End Class

#End Region
End Namespace
