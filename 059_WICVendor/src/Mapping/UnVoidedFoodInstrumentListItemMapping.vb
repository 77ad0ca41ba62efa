' Maps rows of V_UNVOIDED_FOOD_INSTRUMENTS onto a list item with an eight-character state id, a
' one-character void reason and a voided date. GetMappings returns a new FieldMappings on each
' call.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base
Imports WIC.Vendor.BusinessObjects
Imports db = DRALENIA.BPDS.DataAccess.DataType

Namespace Mapping
    Public Class UnVoidedFoodInstrumentListItemMapping
        Inherits MappingBase


        Public Shared Function GetMappings() As FieldMappings

            Dim mappings As New FieldMappings

            With mappings
                .TableName = "V_UNVOIDED_FOOD_INSTRUMENTS"
                ' No entry has True in the third argument, so this mapping has no key field.
                .Add(New FieldMapping("StateWicId", "STATEWICID", False, "String", db.String, 8))
                .Add(New FieldMapping("VoidedReason", "VOIDREASON", False, "String", db.String, 1))
                .Add(New FieldMapping("VoidedDate", "VOIDEDDATE", False, "Date", db.Date, 0))
                ' Only the modify user and modify date audit fields appear; there are no create
                ' audit fields.
                .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", db.String, 20, FieldMapping.FieldTypeEnum.AuditModifyUserId))
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", db.Date, 0, FieldMapping.FieldTypeEnum.AuditModifyDate))
            End With

            Return mappings

        End Function

    End Class
End Namespace
