' Builds the FieldMappings for the VENDORIMAGE table, where each row stores a document for a
' vendor: its type code, comments, file bytes, a SHA512Hash value, a file extension and an
' occurrence id, plus audit columns. Two fields are flagged True, VendorId and AddedDate, which
' makes this the only mapping in the set with more than one.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.ValueGenerator

Namespace Mapping
    Public Class VendorImageMapping
        Inherits MappingBase

        Public Shared Function GetMappings() As FieldMappings

            Dim m As New FieldMappings

            With m

                .TableName = "VENDORIMAGE"

                ' The VendorId column name is written in mixed case here, unlike VENDORID in the
                ' other vendor mappings.
                .Add(New FieldMapping("VendorId", "VendorId", True, "String", DataType.String, 6))
                .Add(New FieldMapping("AddedDate", "ADDEDDTTM", True, "Date", DataType.DateTime, 0))
                .Add(New FieldMapping("DocumentImageTypeCd", "DOCUMENTIMAGETYPECD", False, "String", DataType.String, 10))
                .Add(New FieldMapping("Comments", "COMMENTS", False, "String", DataType.String, 4000))
                ' Contents and SHA512Hash are byte arrays on Binary columns, and neither is given
                ' a length argument.
                .Add(New FieldMapping("Contents", "CONTENTS", False, "Byte[]", DataType.Binary))
                .Add(New FieldMapping("SHA512Hash", "SHA512HASH", False, "Byte[]", DataType.Binary))
                .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.CreateUserId))
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.CreateDateTime))
                .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.ModifyUserId))
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.ModifyDateTime))
                .Add(New FieldMapping("DocFileExtension", "DOCFILEEXTENSION", False, "String", DataType.String, 20))
                ' OccurenceId is spelled this way in both the property and the column, so any
                ' lookup by name has to match that spelling exactly.
                .Add(New FieldMapping("OccurenceId", "OCCURENCEID", False, "Int32", DataType.Decimal, 0))

            End With

            Return m
        End Function

    End Class
End Namespace
