' Builds the column map for SurveyInvitee on each call. It sets table VQSSURVEYINVITEE, eight
' property-to-column pairs, a sequence generator for the id and a default fetch order.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess

Public Class SurveyInviteeMapping
	Inherits MappingBase

#Region " GetMappings "

  Public Shared Function GetMappings() As FieldMappings

     ' The generator calls vqsgetnextval by the Sequence method. It passes parameter Sequence set
     ' to SurveyInviteeId plus an empty SurveyInviteeId parameter, runs on insert and writes to
     ' the SurveyInviteeId property.
     Dim vg As New ValueGenerator

     vg.By = ValueGenerator.Method.Sequence
     vg.Function = "vqsgetnextval"
     vg.Parameters.Add("Sequence", "SurveyInviteeId")
     vg.Parameters.Add("SurveyInviteeId", "")
     vg.On = ValueGenerator.Mode.Insert
     vg.OutputPropertyName = "SurveyInviteeId"

     Dim mappings As New FieldMappings
     Dim orderby As New OrderbyClause

     With mappings

        .TableName = "VQSSURVEYINVITEE"
        ' Only this column gets the flag True and the generator.
        .Add(New FieldMapping("SurveyInviteeId", "SURVEYINVITEEID", True, "Int32", DataType.Int32, 9, vg))
        .Add(New FieldMapping("SurveyId", "SURVEYID", False, "Int32", DataType.Int32, 9))
        .Add(New FieldMapping("InviteeEmailAddr", "INVITEEEMAILADDR", False, "String", DataType.String, 100))
        .Add(New FieldMapping("InviteeName", "INVITEENAME", False, "String", DataType.String, 100))
        .Add(New FieldMapping("SendReminder", "SENDREMINDER", False, "String", DataType.String, 3))
        .Add(New FieldMapping("InviteeId", "INVITEEID", False, "String", DataType.String, 12))
        .Add(New FieldMapping("DueDate", "DUEDATE", False, "Date", DataType.Date))
        .Add(New FieldMapping("ReminderDays", "REMINDERDAYS", False, "Int32", DataType.Int32, 9, FieldMapping.FieldTypeEnum.Number))


        'Default sort order for fetches
        orderby.Add("SurveyInviteeId", SortDirection.Descending)
        ' The sort is descending, so fetches return the highest SurveyInviteeId first; the other
        ' mappings here sort ascending.
        mappings.OrderBy = orderby
     End With


     Return mappings

  End Function

#End Region

End Class
