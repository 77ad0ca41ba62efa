' Maps STAFFTASK rows, one per user per task time, that hold the agency, the site, a task type
' code and a count of times performed.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping
    Public Class StaffTaskMapping : Inherits MappingBase

#Region "Mapping"

        Public Shared Function GetMappings() As FieldMappings
            Dim targetTable As String = "STAFFTASK"
            Dim mappings As New FieldMappings() With {.TableName = targetTable}

            ' UserId and OccuredOn are the two True-flagged columns, so a row is identified by
            ' user plus timestamp. OccuredOn and Occurances use the constructor form that takes no
            ' length argument.
            mappings.Add(New FieldMapping("UserId", "USERID", True, "String", DataType.String, 20))
            mappings.Add(New FieldMapping("OccuredOn", "TASKDTTM", True, "DateTime", DataType.DateTime))

            mappings.Add(New FieldMapping("AgencyId", "AGENCYID", False, "String", DataType.String, 3))
            mappings.Add(New FieldMapping("ServiceSiteId", "SERVICESITEID", False, "String", DataType.String, 3))
            ' Type fills STAFFTASKTYPECD, the same two-character column that the task type mapping
            ' is keyed on.
            mappings.Add(New FieldMapping("Type", "STAFFTASKTYPECD", False, "String", DataType.String, 2))

            mappings.Add(New FieldMapping("Occurances", "COUNTTASKSPERFORMED", False, "Int32", DataType.Int32))


            ' The audit columns carry the same four field kinds used throughout these mappings.
            mappings.Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.InsertUser))
            mappings.Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.InsertDate))
            mappings.Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.UpdateUser))
            mappings.Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.UpdateDate))

            Return mappings

        End Function

#End Region


    End Class
End Namespace
