' Builds the FieldMappings for the VENDORDOCUMENTIMAGETYPE table: a type code and its description,
' plus the create and modify audit columns, in a new list on each call.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping
    Public Class VendorDocumentImageTypeMapping
        Inherits MappingBase

        Public Shared Function GetMappings() As FieldMappings

            Dim m As New FieldMappings

            With m

                .TableName = "VENDORDOCUMENTIMAGETYPE"

                ' The code is the only field flagged True and is marked NotPersistabled; it is an
                ' Int32 over a Decimal column of length 3, while VendorImageMapping maps
                ' DOCUMENTIMAGETYPECD as a 10-character string.
                .Add(New FieldMapping("DocumentImageTypeCd", "DOCUMENTIMAGETYPECD", True, "Int32", DataType.Decimal, 3, FieldMapping.FieldTypeEnum.NotPersistabled))
                .Add(New FieldMapping("Description", "DESCRIPTION", False, "String", DataType.String, 100))
                .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.CreateUserId))
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.CreateDateTime))
                .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.ModifyUserId))
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.ModifyDateTime))

            End With

            Return m
        End Function

    End Class
End Namespace
