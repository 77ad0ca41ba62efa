' Builds the field-to-column map for the MEMBEROTHINFO table, pairing each property of the
' member-other-info entity with its column, .NET type name and database type. StateWicId is the
' only mapping flagged True, which marks it as the key. It is followed by twelve caption/value
' pairs, an UpdateRecord flag and four audit columns. Every caption and value column carries the
' vDBFieldTypeNonInsertNonUpdate type. UpdateRecord uses the form without a field type, and the
' audit columns use the create and modify audit types.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping

    ''' <summary>
    ''' GetMappings is Shared, so callers use it without an instance. Each call returns a new
    ''' FieldMappings, so nothing carries over between calls.
    ''' </summary>
    Public Class MemberOtherInfoMapping
        Inherits MappingBase

        ''' <summary>
        ''' Creates the member other info database mapping information.
        ''' </summary>
        ''' <returns>FieldMappings Object that contains all database mapping information.</returns>
        Public Shared Function GetMappings() As FieldMappings
            Dim oMappings As FieldMappings

            oMappings = New FieldMappings
            With oMappings
                ' Every column name added below belongs to this one table.
                .TableName = "MEMBEROTHINFO"

                ' The True argument appears only on this mapping, so StateWicId is the sole key.
                ' Its width of 8 matches the width given to StateWicId in the other mappings.
                .Add(New FieldMapping("StateWicId", "STATEWICID", True, "String", DataType.String, 8))
                ' The properties are Int32 while the column type is DataType.Decimal, with a 0
                ' length as for every numeric and date mapping here. This and each of the
                ' following caption and value mappings is flagged vDBFieldTypeNonInsertNonUpdate.
                .Add(New FieldMapping("StateCaptionIdOne", "STATECAPTIONID1", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.vDBFieldTypeNonInsertNonUpdate))
                .Add(New FieldMapping("StateValueIdOne", "STATEVALUEID1", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.vDBFieldTypeNonInsertNonUpdate))
                .Add(New FieldMapping("StateCaptionIdTwo", "STATECAPTIONID2", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.vDBFieldTypeNonInsertNonUpdate))
                .Add(New FieldMapping("StateValueIdTwo", "STATEVALUEID2", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.vDBFieldTypeNonInsertNonUpdate))
                .Add(New FieldMapping("StateCaptionIdThree", "STATECAPTIONID3", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.vDBFieldTypeNonInsertNonUpdate))
                .Add(New FieldMapping("StateValueIdThree", "STATEVALUEID3", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.vDBFieldTypeNonInsertNonUpdate))
                .Add(New FieldMapping("StateCaptionIdFour", "STATECAPTIONID4", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.vDBFieldTypeNonInsertNonUpdate))
                .Add(New FieldMapping("StateValueIdFour", "STATEVALUEID4", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.vDBFieldTypeNonInsertNonUpdate))
                .Add(New FieldMapping("StateCaptionIdFive", "STATECAPTIONID5", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.vDBFieldTypeNonInsertNonUpdate))
                .Add(New FieldMapping("StateValueIdFive", "STATEVALUEID5", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.vDBFieldTypeNonInsertNonUpdate))
                .Add(New FieldMapping("StateCaptionIdSix", "STATECAPTIONID6", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.vDBFieldTypeNonInsertNonUpdate))
                .Add(New FieldMapping("StateValueIdSix", "STATEVALUEID6", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.vDBFieldTypeNonInsertNonUpdate))
                ' The local block mirrors the state block one-for-one: LocalCaptionIdN pairs with
                ' LocalValueIdN on columns LOCALCAPTIONIDN and LOCALVALUEIDN, for N from One/1 to
                ' Six/6. Adding a seventh slot therefore means adding both a caption line and a
                ' value line.
                .Add(New FieldMapping("LocalCaptionIdOne", "LOCALCAPTIONID1", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.vDBFieldTypeNonInsertNonUpdate))
                .Add(New FieldMapping("LocalValueIdOne", "LOCALVALUEID1", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.vDBFieldTypeNonInsertNonUpdate))
                .Add(New FieldMapping("LocalCaptionIdTwo", "LOCALCAPTIONID2", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.vDBFieldTypeNonInsertNonUpdate))
                .Add(New FieldMapping("LocalValueIdTwo", "LOCALVALUEID2", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.vDBFieldTypeNonInsertNonUpdate))
                .Add(New FieldMapping("LocalCaptionIdThree", "LOCALCAPTIONID3", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.vDBFieldTypeNonInsertNonUpdate))
                .Add(New FieldMapping("LocalValueIdThree", "LOCALVALUEID3", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.vDBFieldTypeNonInsertNonUpdate))
                .Add(New FieldMapping("LocalCaptionIdFour", "LOCALCAPTIONID4", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.vDBFieldTypeNonInsertNonUpdate))
                .Add(New FieldMapping("LocalValueIdFour", "LOCALVALUEID4", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.vDBFieldTypeNonInsertNonUpdate))
                .Add(New FieldMapping("LocalCaptionIdFive", "LOCALCAPTIONID5", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.vDBFieldTypeNonInsertNonUpdate))
                .Add(New FieldMapping("LocalValueIdFive", "LOCALVALUEID5", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.vDBFieldTypeNonInsertNonUpdate))
                .Add(New FieldMapping("LocalCaptionIdSix", "LOCALCAPTIONID6", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.vDBFieldTypeNonInsertNonUpdate))
                .Add(New FieldMapping("LocalValueIdSix", "LOCALVALUEID6", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.vDBFieldTypeNonInsertNonUpdate))
                ' This one-character String column is the only non-key, non-audit field here that
                ' is given no explicit field type.
                .Add(New FieldMapping("UpdateRecord", "UPDATERECORD", False, "String", DataType.String, 1))

                ' The four audit mappings use the same columns, the same 20-character user ids and
                ' the same field types as OrganizationAgencyMapping and OrganizationMapping. A
                ' change to the audit layout must be repeated in each of them.
                .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.vDBFieldTypeCreateAuditUserId))
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.vDBFieldTypeCreateAuditDateTime))
                .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.vDBFieldTypeModifyAuditUserId))
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.vDBFieldTypeModifyAuditDateTime))
            End With

            ' Nothing is cached here, so a caller that alters the returned collection does not
            ' affect later calls.
            Return oMappings
        End Function

    End Class
End Namespace
