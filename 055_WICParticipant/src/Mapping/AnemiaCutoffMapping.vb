' Maps anemia cutoff rows from ANEMIACUTOFF, where hematocrit and hemoglobin thresholds sit under
' a four-part composite key. The key is made of WIC status, age category, altitude and smoking
' amount. GetMappings returns a new FieldMappings with those four key columns, the two threshold
' columns and the four audit columns. Three key parts are short string codes of one or two
' characters, while the smoking amount is an integer with length 0.
Namespace Mapping

#Region "-------------------------- AnemiaCutoffMapping -------------------------------"

Public Class AnemiaCutoffMapping
    Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase
    Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
        Dim mappings As New DRALENIA.BPDS.DataAccess.FieldMappings
        With mappings
            .TableName = "ANEMIACUTOFF"
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("WicStatusCode", "WICSTATUS", True, GetType(String).Name, DRALENIA.BPDS.DataAccess.DataType.ftString, 1)) 'composite-primary key
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("AgecategoryId", "AGECATEGORYID", True, GetType(String).Name, DRALENIA.BPDS.DataAccess.DataType.ftString, 2)) 'composite-primary key
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("AltitudeId", "ALTITUDEID", True, GetType(String).Name, DRALENIA.BPDS.DataAccess.DataType.ftString, 2)) 'composite-primary key
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("SmokingAmountId", "SMOKINGAMOUNTID", True, GetType(Integer).Name, DRALENIA.BPDS.DataAccess.DataType.ftInteger, 0)) 'composite-primary key
            ' Both threshold columns have length 0 and the read-only field type, unlike the key
            ' columns, which carry no field type.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("HematocritThresholdValue", "HEMATOCRITTHRESHOLD", False, GetType(Decimal).Name, DRALENIA.BPDS.DataAccess.DataType.ftInteger, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.ftReadOnly))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("HemoglobinThresholdValue", "HEMOGLOBINTHRESHOLD", False, GetType(Decimal).Name, DRALENIA.BPDS.DataAccess.DataType.ftInteger, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.ftReadOnly))

            ' The audit columns take user ids of up to 20 characters, and their dates use the
            ' literal type name "Date".
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateUserId", "CREATEUSERID", False, GetType(String).Name, DRALENIA.BPDS.DataAccess.DataType.ftString, 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.ftCreatedBy))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DRALENIA.BPDS.DataAccess.DataType.ftDate, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.ftCreated))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyUserId", "MODIFYUSERID", False, GetType(String).Name, DRALENIA.BPDS.DataAccess.DataType.ftString, 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.ftModifiedBy))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DRALENIA.BPDS.DataAccess.DataType.ftDate, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.ftModified))
        End With

        Return mappings
    End Function
End Class

#End Region
End Namespace
