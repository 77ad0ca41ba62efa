' Builds a new field map for table VQSINVITATION on every call, pairing each Invitation property
' with a column, type name, data type and length, and sorting by InvitationId ascending.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Public Class InvitationMapping
    Inherits MappingBase
    Public Shared Function GetMappings() As FieldMappings
        Dim mappings As FieldMappings
        ' Only InvitationId gets this generator. On insert it runs the database function
        ' vqsgetnextval with Sequence set to InvitationId, then writes the result back to the
        ' InvitationId property.
        Dim datagen As New ValueGenerator
        datagen.By = ValueGenerator.Method.Function
        datagen.Function = "vqsgetnextval"
        datagen.Parameters.Add("Sequence", "InvitationId")
        datagen.Parameters.Add("InvitationId", "")
        datagen.On = ValueGenerator.Mode.Insert
        datagen.OutputPropertyName = "InvitationId"
        mappings = New FieldMappings
        Dim orderby As New OrderbyClause
        With mappings
            .TableName = "VQSINVITATION"
            .Add(New FieldMapping("InvitationId", "INVITATIONID", True, "Int32", DataType.Decimal, 9, datagen))
            .Add(New FieldMapping("SurveyInviteeId", "SURVEYINVITEEID", False, "Int32", DataType.Decimal, 9))
            .Add(New FieldMapping("InvitationTypeCd", "INVITATIONTYPECD", False, "String", DataType.String, 3))
            ' The property and column names differ here, and this is the only mapping with no
            ' length.
            .Add(New FieldMapping("DttmEmailSent", "EMAILSENTDTTM", False, "Date", DataType.DateTime))
            .Add(New FieldMapping("ResponsePeriod", "RESPONSEPERIOD", False, "Int32", DataType.Decimal, 9))
            '--- end of element mapping ---
            orderby.Add("InvitationId", SortDirection.Ascending)
            mappings.OrderBy = orderby
        End With
        Return mappings
    End Function
End Class
