' Builds the column list for the BASEFOODCATEGORY table, pairing each property name with its
' column, property type, data type, width and, for SortValue and the four audit fields, a
' field-type tag.
Imports DRALENIA.BPDS

Namespace Mapping
''' <summary>
''' Field mappings for BASEFOODCATEGORY. The one-character BaseFoodCategoryId has the same width as
''' BASEFOODCATEGORYID in the limits mapping.
''' </summary>
Public Class BaseFoodCategoryMapping
    Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

    ''' <summary>
    ''' Each call builds and fills a new FieldMappings, so callers never share one list.
    ''' </summary>
    Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings

        Dim theFieldMappings As New DRALENIA.BPDS.DataAccess.FieldMappings
        With theFieldMappings
            .TableName = "BASEFOODCATEGORY"
            ' This is the only mapping whose third argument is True.
            .Add(New DataAccess.FieldMapping("BaseFoodCategoryId", "BASEFOODCATEGORYID", True, "String", DataAccess.DataType.String, 1))
            ' The width of 30 is the only limit on Description here.
            .Add(New DataAccess.FieldMapping("Description", "DESCRIPTION", False, "String", DataAccess.DataType.String, 30))
            ' SortValue uses NullEmptyStringConvert. Its property type is Int32, while its data
            ' type is Decimal.
            .Add(New DataAccess.FieldMapping("SortValue", "SORTVALUE", False, "Int32", DataAccess.DataType.Decimal, 0, DataAccess.FieldMapping.FieldTypeEnum.NullEmptyStringConvert))
            ' The four audit columns each carry a matching tag: CreateUser, CreateDate, ModifyUser
            ' and ModifyDate.
            .Add(New DataAccess.FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataAccess.DataType.String, 20, DataAccess.FieldMapping.FieldTypeEnum.CreateUser))
            ' Date columns, like SortValue, are given a width of 0.
            .Add(New DataAccess.FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataAccess.DataType.DateTime, 0, DataAccess.FieldMapping.FieldTypeEnum.CreateDate))
            .Add(New DataAccess.FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataAccess.DataType.String, 20, DataAccess.FieldMapping.FieldTypeEnum.ModifyUser))
            .Add(New DataAccess.FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataAccess.DataType.DateTime, 0, DataAccess.FieldMapping.FieldTypeEnum.ModifyDate))
        End With

        ' The list holds seven mappings in this order.
        Return theFieldMappings

    End Function

End Class
End Namespace
