' Maps the WLELIGIBILITYCRITERIA table, where each row ties a status, priority and age category to
' an eligibility profile for the span between EffectiveDate and ExpirationDate.
' WLEligibilityCriteriaID is the only column flagged True in the third argument, and no generator
' is attached to it.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping
Public Class WaitingListEligibilityCriteriaMapping : Inherits MappingBase
    Public Shared Function GetMappings() As FieldMappings
        Dim mappings As New FieldMappings

        With mappings
            .TableName = "WLELIGIBILITYCRITERIA"
            .Add(New FieldMapping("WLEligibilityCriteriaID", "WLEligibilityCriteriaID", True, "Int32", DataType.Int32, 10))
            ' WLEligibilityProfileID links the row to a profile id but is not flagged in the third
            ' argument.
            .Add(New FieldMapping("WLEligibilityProfileID", "WLEligibilityProfileID", False, "Int32", DataType.Int32, 10))
            .Add(New FieldMapping("WicStatus", "WICSTATUS", False, "String", DataType.String, 1))
            ' Priority is an Int32 here, whereas the waiting list item mapping reads PRIORITY as a
            ' one-character string.
            .Add(New FieldMapping("Priority", "PRIORITY", False, "Int32", DataType.Int32, 10, FieldMapping.FieldTypeEnum.NotAudited))
            ' AgeCategoryID is a one-character string despite its Id suffix.
            .Add(New FieldMapping("AgeCategoryID", "AGECATEGORYID", False, "String", DataType.String, 1))
            .Add(New FieldMapping("EffectiveDate", "EFFECTIVEDATE", False, "Date", DataType.DateTime, 0))
            .Add(New FieldMapping("ExpirationDate", "EXPIRATIONDATE", False, "Date", DataType.DateTime, 0))
            .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Created))
            .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DateTime, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.CreatedOn))
            .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Modified))
            .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.ModifiedOn))

        End With
        Return mappings
    End Function
End Class
End Namespace
