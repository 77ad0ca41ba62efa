' Maps notification records to the EBTNOTIFICATION table, with property names matching column
' names for most fields. GetMappings returns a new FieldMappings on each call.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace WIC.Common.Mapping

    Public Class EBTNOTIFICATIONMapping
        Inherits MappingBase

        Public Shared Function GetMappings() As FieldMappings

            Dim fmMappings As New FieldMappings

            With fmMappings
                .TableName = "EBTNOTIFICATION"
                ' NOTIFICATIONID is passed True as the third argument and has no value generator
                ' attached, so this mapping does not produce its value.
                .Add(New FieldMapping("NOTIFICATIONID", "NOTIFICATIONID", True, "Int32", DataType.Int32))
                .Add(New FieldMapping("FIRSTNAME", "FIRSTNAME", , "String", DataType.String, 50))
                .Add(New FieldMapping("LASTNAME", "LASTNAME", , "String", DataType.String, 50))
                .Add(New FieldMapping("EMAIL", "EMAIL", , "String", DataType.String, 100))
                .Add(New FieldMapping("ProcessType", "ProcessType", , "String", DataType.String, 100))
                ' The user-id columns have no FieldTypeEnum marker while both date columns do, so
                ' only the dates are tagged as audit fields here.
                .Add(New FieldMapping("CREATEUSERID", "CREATEUSERID", , "String", DataType.String, 20))
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", , "Date", DataType.Date, , FieldMapping.FieldTypeEnum.CreateDate))
                .Add(New FieldMapping("MODIFYUSERID", "MODIFYUSERID", , "String", DataType.String, 20))
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", , "Date", DataType.Date, , FieldMapping.FieldTypeEnum.ModifyDate))
            End With

            Return fmMappings

        End Function

    End Class

End Namespace
