' Describes how an age-category object's properties line up with the AGECATEGORY table's columns.
' GetMappings builds and returns a new FieldMappings on every call. Each entry pairs a property
' name with a column name, a type name and a DataType, plus a length for string columns. The audit
' columns also carry FieldTypeEnum markers.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace WIC.Common.Mapping

    Public Class AgeCategoryMapping
        Inherits MappingBase

        Public Shared Function GetMappings() As FieldMappings

            Dim fmMappings As New FieldMappings

            With fmMappings
                .TableName = "AGECATEGORY"
                ' AgeCategoryId and WicStatusCode are the only entries passed True as the third
                ' argument; ModifyUserId and ModifyDate pass False explicitly, and the rest take
                ' the constructor's default.
                .Add(New FieldMapping("AgeCategoryId", "AGECATEGORYID", True, "String", DataType.String, 1))
                .Add(New FieldMapping("WicStatusCode", "WICSTATUS", True, "String", DataType.String, 1))
                .Add(New FieldMapping("Description", "DESCRIPTION", , "String", DataType.String, 30))
                .Add(New FieldMapping("AgeMethodCode", "AGEMETHOD", , "String", DataType.String, 1))
                .Add(New FieldMapping("MinAge", "MINAGE", , "Int32", DataType.Int32))
                .Add(New FieldMapping("MaxAge", "MAXAGE", , "Int32", DataType.Int32))
                .Add(New FieldMapping("SortValue", "SORTVALUE", , "Int32", DataType.Int32))
                .Add(New FieldMapping("CreateUserId", "CREATEUSERID", , "String", DataType.String, 20, FieldMapping.FieldTypeEnum.CreateUserId))
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", , "Date", DataType.Date, , FieldMapping.FieldTypeEnum.CreateDate))
                .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.ModifyUserId))
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.Date, , FieldMapping.FieldTypeEnum.ModifyDate))
                ' IsActive maps a Boolean property type name onto a one-character string column.
                .Add(New FieldMapping("IsActive", "ACTIVE", , "Boolean", DataType.String, 1))
            End With

            Return fmMappings

        End Function

    End Class

End Namespace
