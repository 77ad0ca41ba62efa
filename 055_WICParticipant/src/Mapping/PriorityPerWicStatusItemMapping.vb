' Maps a status-to-priority item to the PRIORITYPERWICSTATUS table: two one-character fields plus
' the four standard audit columns. GetMappings builds a new list on each call.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS

Namespace Mapping
Public Class PriorityPerWicStatusItemMapping
   Inherits MappingBase
    Public Shared Function GetMappings() As FieldMappings

        ' note that there is an underscore at the end, then mappings get initialized
        Dim mappings As New FieldMappings _
            With {.TableName = "PRIORITYPERWICSTATUS"}


        ' WicStatus and Priority both pass True as the flag, which the Postpartum and Pregnancy
        ' mappings give only to their generated id. Neither field has a value generator, so
        ' neither gets a value from this mapping.
        mappings.Add(New FieldMapping("WicStatus", "WICSTATUS", True, "String", DataAccess.DataType.String, 1))

        mappings.Add(New FieldMapping("Priority", "PRIORITY", True, "String", DataAccess.DataType.String, 1))

        ' These audit columns use the same names, lengths and field type tags as in the other
        ' table mappings.
        mappings.Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataAccess.DataType.String, 20, FieldMapping.FieldTypeEnum.CreateUser))

        mappings.Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataAccess.DataType.Date, 0, FieldMapping.FieldTypeEnum.CreateDate))

        mappings.Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataAccess.DataType.String, 20, FieldMapping.FieldTypeEnum.ModifyUser))

        mappings.Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataAccess.DataType.Date, 0, FieldMapping.FieldTypeEnum.LastModified))

        Return mappings
    End Function

End Class
End Namespace
