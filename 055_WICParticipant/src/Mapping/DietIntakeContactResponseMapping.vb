' Maps individual answers of a diet-intake contact onto DIETINTAKERESPONSE. Each row joins a
' participant and contact date, the same pair that keys DIETINTAKECONTACT, to a DiRecommendationID
' and stores an Int32 Units value.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping

    Public Class DietIntakeContactResponseMapping
        Inherits DataAccess.Base.MappingBase

        Public Shared Function GetMappings() As DataAccess.FieldMappings
            Dim mappings As New DataAccess.FieldMappings
            With mappings

                .TableName = "DIETINTAKERESPONSE"

                ' StateWicId, ContactDate and DiRecommendationID are all passed True. No field
                ' carries the Key type.
                .Add(New FieldMapping("StateWicId", "STATEWICID", True, "String", DataType.String, 8))
                .Add(New FieldMapping("ContactDate", "CONTACTDATE", True, "Date", DataType.Date, 0))
                .Add(New FieldMapping("DiRecommendationID", "DIRECOMMENDATIONID", True, "Int32", DataType.Int32, 0))
                ' Units is the only non-audit data column in this table.
                .Add(New FieldMapping("Units", "UNITS", False, "Int32", DataType.Int32, 0))
                ' The audit property names here use different casing from the other mappings, so
                ' code addressing them by name must match these exact spellings.
                .Add(New FieldMapping("Createuserid", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.CreateUser))
                .Add(New FieldMapping("Createdttm", "CREATEDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.CreateDate))
                .Add(New FieldMapping("Modifyuserid", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.UpdateUser))
                .Add(New FieldMapping("Modifydttm", "MODIFYDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.UpdateDate))
            End With

            Return mappings
        End Function

    End Class

End Namespace
