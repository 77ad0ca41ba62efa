' Describes how the properties of a waiting-list eligibility profile map onto columns of the
' WLELIGIBILITYPROFILE table. The shared GetMappings builds a new FieldMappings on each call, sets
' the table name, and adds one FieldMapping per property with its column name, key flag, type
' names and size.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping
Public Class WaitingListEligibilityProfileMapping : Inherits MappingBase
    Public Shared Function GetMappings() As FieldMappings
        Dim mappings As New FieldMappings

        With mappings
            .TableName = "WLELIGIBILITYPROFILE"
            ' No value generator is attached, so GetNextValue does not fill this key.
            .Add(New FieldMapping("WLEligibilityProfileID", "WLEligibilityProfileID", True, "Int32", DataType.Int32, 10))
            ' Date fields are mapped with size 0, unlike the sized Int32 and String fields.
            .Add(New FieldMapping("EffectiveDate", "EFFECTIVEDATE", False, "Date", DataType.DateTime, 0))
            .Add(New FieldMapping("ExpirationDate", "EXPIRATIONDATE", False, "Date", DataType.DateTime, 0))
            ' Int32 of size 10, flagged NotAudited like Priority in the criteria mapping.
            .Add(New FieldMapping("LowestUnServedPriority", "LOWESTUNSERVEDPRIORITY", False, "Int32", DataType.Int32, 10, FieldMapping.FieldTypeEnum.NotAudited))
            ' The Boolean property is stored in a one-character string column.
            .Add(New FieldMapping("VOCDocument", "VOCDOCUMENT", False, "Boolean", DataType.String, 1))
            ' The four audit fields carry the Created, CreatedOn, Modified and ModifiedOn field
            ' types. Their date columns end in DTTM, while the matching properties end in Date.
            .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Created))
            .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DateTime, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.CreatedOn))
            .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Modified))
            .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.ModifiedOn))

        End With
        Return mappings
    End Function
End Class
End Namespace
