' Maps the STATEPROFILE table, keyed on a two-character state code flagged True. Its name, federal
' state code and location are strings of up to 20 characters each.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping
    Public Class StateProfileDetailMapping
        Inherits MappingBase

#Region "Mapping"
        Public Shared Function GetMappings() As FieldMappings

            Dim targetTable As String = "STATEPROFILE"
            Dim mappings As New FieldMappings() With {.TableName = targetTable}
            mappings.Add(New FieldMapping("StateCode", "STATECD", True, "String", DataType.String, 2))
            mappings.Add(New FieldMapping("Name", "NAME", False, "String", DataType.String, 20))
            mappings.Add(New FieldMapping("FederalStateCode", "FEDSTATECD", False, "String", DataType.String, 20))
            mappings.Add(New FieldMapping("StateLocation", "STATELOCATION", False, "String", DataType.String, 20))

            ' Unlike the other mappings in this set, the two user columns are plain fields sized
            ' 10 with no InsertUser or UpdateUser kind. The date columns still keep their
            ' InsertDate and UpdateDate kinds.
            mappings.Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 10))
            mappings.Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.InsertDate))
            mappings.Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 10))
            mappings.Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.UpdateDate))

            Return mappings
        End Function
#End Region


    End Class

End Namespace
