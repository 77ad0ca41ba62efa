' Maps the INTRAUTERINEWEIGHT table, with WeeksOfGestation as the only True-flagged field.
' PercentileTen and PercentileNinety are integer properties read from PERCENTILE10 and
' PERCENTILE90, and the usual audit fields follow.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.Common

Namespace Mapping

    Public Class IntrauterineWeightMapping
        Inherits MappingBase

        Public Shared Function GetMappings() As FieldMappings
            Dim fms As New FieldMappings

            With fms
                .TableName = "INTRAUTERINEWEIGHT"
                .Add(New FieldMapping("WeeksOfGestation", "WEEKSOFGESTATION", True, "Int32", DataType.Deci, 0, FieldMapping.FieldTypeEnum.Base))
                .Add(New FieldMapping("PercentileTen", "PERCENTILE10", False, "Int32", DataType.Deci, 0, FieldMapping.FieldTypeEnum.Base))
                .Add(New FieldMapping("PercentileNinety", "PERCENTILE90", False, "Int32", DataType.Deci, 0, FieldMapping.FieldTypeEnum.Base))
                .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.CreateUser))
                ' The creation-date property is named CreatedDate here, while the other mappings
                ' use CreateDate, so code that reads it by name must use this spelling.
                .Add(New FieldMapping("CreatedDate", "CREATEDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.CreateDate))
                .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.ModifyUser))
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.ModifyDate))
            End With

            Return fms
        End Function

    End Class
End Namespace
