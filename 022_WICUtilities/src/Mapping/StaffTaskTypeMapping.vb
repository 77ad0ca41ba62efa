' Maps the STAFFTASKTYPE lookup table: a two-character code flagged True, a description of up to
' 30 characters and the four audit columns, with no sort set.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping

    Public Class StaffTaskTypeMapping : Inherits MappingBase

#Region "Mapping"
        Public Shared Function GetMappings() As FieldMappings

            Dim targetTable As String = "STAFFTASKTYPE"
            Dim mappings As New FieldMappings() With {.TableName = targetTable}

            ' Staff task rows store this code in their own two-character STAFFTASKTYPECD column,
            ' so changing its length here means changing it in that mapping too.
            mappings.Add(New FieldMapping("StaffTaskTypeCode", "STAFFTASKTYPECD", True, "String", DataType.String, 2))
            mappings.Add(New FieldMapping("Description", "DESCRIPTION", False, "String", DataType.String, 30))

            ' The audit columns are tagged by kind, and the date columns pass length 0 like every
            ' DateTime column in these mappings.
            mappings.Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.InsertUser))
            mappings.Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.InsertDate))
            mappings.Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.UpdateUser))
            mappings.Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.UpdateDate))

            Return mappings
        End Function
#End Region

    End Class

End Namespace
