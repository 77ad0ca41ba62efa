' Maps e-mail recipients to the EMAILRECIPIENT table. It uses the same ProcessName and SystemName
' columns, with the same 25-character lengths, as EmailContentMapping.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace WIC.Common.Mapping

    Public Class EmailRecipientMapping
        Inherits MappingBase

        Public Shared Function GetMappings() As FieldMappings

            Dim fmMappings As New FieldMappings

            With fmMappings
                .TableName = "EMAILRECIPIENT"
                ' ProcessName, SystemName and EmailAddress are the three entries passed True as
                ' the third argument.
                .Add(New FieldMapping("ProcessName", "PROCESSNAME", True, "String", DataType.String, 25))
                .Add(New FieldMapping("SystemName", "SYSTEMNAME", True, "String", DataType.String, 25))
                .Add(New FieldMapping("EmailAddress", "EMAILADDRESS", True, "String", DataType.String, 100))

                .Add(New FieldMapping("RecipientName", "RECIPIENTNAME", , "String", DataType.String, 50))
                ' RecipientType is the only field here marked FieldTypeEnum.ReadOnly.
                .Add(New FieldMapping("RecipientType", "RECIPIENTTYPE", , "Int32", DataType.Int32, , FieldMapping.FieldTypeEnum.ReadOnly))
            End With

            Return fmMappings

        End Function

    End Class

End Namespace
