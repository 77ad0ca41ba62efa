' Builds the field map for the WOMAN table. A fresh FieldMappings gets the table name, then
' STATEWICID, six Boolean history flags, four audit columns and a one-character UPDATERECORD code.
' Each flag has the Boolean type name but a String DataType of length 1, so the property type and
' the stored column type differ. The four audit entries carry the CreateUserId, CreateDate,
' ModifyUserId and ModifyDate field types, and no entry here is tagged ReadOnly.
Namespace Mapping

    ''' <summary>
    ''' Field map for the WOMAN table. STATEWICID is the only entry whose third argument is True.
    ''' </summary>
    Public Class WomanMapping
        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

        ''' <summary>
        ''' As a Shared Shadows function it is called as WomanMapping.GetMappings rather than
        ''' through MappingBase, and it builds a new collection on each call.
        ''' </summary>
        Public Shared Shadows Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
            Dim mappings As New DRALENIA.BPDS.DataAccess.FieldMappings
            With mappings
                '------------------------------------------------------------------------------
                '   Initialize.
                '------------------------------------------------------------------------------
                .TableName = "WOMAN"

                '------------------------------------------------------------------------------
                '   Add fields.
                '------------------------------------------------------------------------------
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("StateWicId", _
                                "STATEWICID", True, "String", DRALENIA.BPDS.DataAccess.DataType.String, 8))

                ' Each history flag is a Boolean property stored in a one-character string column.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("HasHistoryLowBirthWeight", _
                                "LOWBIRTHWEIGHT", False, "Boolean", DRALENIA.BPDS.DataAccess.DataType.String, 1))
                ' HasHistoryofPrematureBirth and the neonatal entry below use a lowercase "of",
                ' unlike HasHistoryLowBirthWeight. These property names stand as written here.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("HasHistoryofPrematureBirth", _
                                "PREMATUREBIRTH", False, "Boolean", DRALENIA.BPDS.DataAccess.DataType.String, 1))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("HasHistoryofNeonatalDeath", _
                                "NEONATALDEATH", False, "Boolean", DRALENIA.BPDS.DataAccess.DataType.String, 1))

                ' Here all four audit columns carry their audit field types, and user IDs allow 20
                ' characters, against 10 in WaitingListMapping.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateUserId", _
                                "CREATEUSERID", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.CreateUserId))
                ' CreateDate maps to CREATEDTTM and ModifyDate maps to MODIFYDTTM, so the property
                ' and column names differ in their suffix.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateDate", _
                                "CREATEDTTM", False, "Date", DRALENIA.BPDS.DataAccess.DataType.Date, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.CreateDate))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyUserId", _
                                "MODIFYUSERID", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.ModifyUserId))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyDate", _
                                "MODIFYDTTM", False, "Date", DRALENIA.BPDS.DataAccess.DataType.Date, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.ModifyDate))

                ' UPDATERECORD is exposed as a one-character String code in this map.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("UpdateRecordCode", _
                                "UPDATERECORD", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 1))
                ' The last three history flags follow the audit columns and UPDATERECORD but keep
                ' the same Boolean-over-one-character-String form as the first three.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("HasHistoryDiabetesMellitus", _
                                "DIABETESMELLITUS", False, "Boolean", DRALENIA.BPDS.DataAccess.DataType.String, 1))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("HasHistoryGestationalDiabetes", _
                                "GESTATIONALDIABETES", False, "Boolean", DRALENIA.BPDS.DataAccess.DataType.String, 1))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("HasHistoryPreeclampsia", _
                                "PREECLAMPSIA", False, "Boolean", DRALENIA.BPDS.DataAccess.DataType.String, 1))

            End With
            ' Returns twelve entries under the table name WOMAN: one STATEWICID entry, six flags,
            ' four audit columns and one update code.
            Return mappings
        End Function

    End Class
End Namespace
