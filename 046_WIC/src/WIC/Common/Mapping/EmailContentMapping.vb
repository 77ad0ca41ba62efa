' Maps e-mail templates to the EMAILCONTENT table: a priority, a subject and a message body for
' each ProcessName and SystemName pair. Those two are the entries passed True as the third
' argument.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace WIC.Common.Mapping

    Public Class EmailContentMapping
        Inherits MappingBase

        Public Shared Function GetMappings() As FieldMappings

            Dim fmMappings As New FieldMappings

            With fmMappings
                .TableName = "EMAILCONTENT"

                .Add(New FieldMapping("ProcessName", "PROCESSNAME", True, "String", DataType.String, 25))
                .Add(New FieldMapping("SystemName", "SYSTEMNAME", True, "String", DataType.String, 25))

                .Add(New FieldMapping("Priority", "PRIORITY", , "String", DataType.String, 1))
                .Add(New FieldMapping("Subject", "SUBJECT", , "String", DataType.String, 50))
                ' MessageContent is given Int32.MaxValue as its length, the largest value that
                ' argument can take, so no practical limit is set for the body.
                .Add(New FieldMapping("MessageContent", "MESSAGECONTENT", , "String", DataType.String, Int32.MaxValue))

            End With

            Return fmMappings

        End Function

    End Class

End Namespace
