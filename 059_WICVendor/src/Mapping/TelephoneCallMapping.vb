' Builds the list that pairs each property of a telephone call record with a column of the
' TELEPHONECALL table, giving for each the .NET type name, the database type and a size.
' GetMappings creates a new FieldMappings on every call, sets the table name, fills it inside a
' With block and returns it, so callers share no state.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base
Imports WIC.Vendor.BusinessObjects
Imports db = DRALENIA.BPDS.DataAccess.DataType

Namespace Mapping

    Public Class TelephoneCallMapping
        Inherits MappingBase

        Public Shared Function GetMappings() As FieldMappings

            Dim mappings As New FieldMappings

            With mappings
                .TableName = "TELEPHONECALL"
                ' Only the id is passed True in the third argument, and it alone is tagged
                ' AutoNumber; its size is 0, as for every date and integer column here.
                .Add(New FieldMapping("TelephoneCallId", "TELEPHONECALLID", True, "Int32", db.Integer, 0, FieldMapping.FieldTypeEnum.AutoNumber))
                .Add(New FieldMapping("VendorId", "VENDORID", False, "String", db.String, 6))
                .Add(New FieldMapping("CallDate", "CALLDATE", False, "Date", db.Date, 0))
                .Add(New FieldMapping("Comments", "COMMENTS", False, "String", db.String, 4000))
                .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", db.String, 20, FieldMapping.FieldTypeEnum.AuditCreateUserId))
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", db.Date, 0, FieldMapping.FieldTypeEnum.AuditCreateDate))
                .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", db.String, 20, FieldMapping.FieldTypeEnum.AuditModifyUserId))
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", db.Date, 0, FieldMapping.FieldTypeEnum.AuditModifyDate))
                ' UserID and Type carry no field kind, unlike the four audit user and date fields
                ' above, and their column names are mixed case.
                .Add(New FieldMapping("UserID", "UserID", False, "String", db.String, 20))
                .Add(New FieldMapping("Type", "Type", False, "String", db.String, 3))
            End With

            Return mappings

        End Function

    End Class

End Namespace
