' Pairs a typed ReminderDue collection with the mapping that ties ReminderDue properties to
' columns of VqsReminderDue. ReminderDue.InitObject calls GetMappings on every construction, so
' each instance gets its own FieldMappings.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

<Serializable()> _
Public Class RemindersDue

   Inherits BusinessObjectCollection

#Region " Construction "

   Default Public Overloads Property Item(ByVal index As Integer) As ReminderDue
      Get
         Return CType(MyBase.Item(index), ReminderDue)
      End Get
      Set(ByVal Value As ReminderDue)
         MyBase.Item(index) = Value
      End Set
   End Property

#End Region

End Class

Public Class ReminderDueMapping
   Inherits MappingBase


#Region " GetMappings "

   ''' <summary>
   ''' Each FieldMapping takes a property name, a column name, a flag, a type name and a DataType;
   ''' only the string column also gets a length, 100.
   ''' </summary>
   Public Shared Function GetMappings() As FieldMappings
      Dim mappings As New FieldMappings
      Dim orderby As New OrderbyClause

      With mappings

      .TableName = "VqsReminderDue"
         ' The flag is False for every column here, and no column carries a value generator,
         ' unlike the other mappings.
         .Add(New FieldMapping("InviteeEmailAddr", "INVITEEEMAILADDR", False, "String", DataType.String, 100))
         .Add(New FieldMapping("DueDate", "DUEDATE", False, "Date", DataType.Date))
         .Add(New FieldMapping("SurveyID", "SURVEYID", False, "Int32", DataType.Int32))
         .Add(New FieldMapping("ReminderDays", "REMINDERDAYS", False, "Int32", DataType.Int32))
         .Add(New FieldMapping("SurveyResponseID", "SURVEYRESPONSEID", False, "Int32", DataType.Int32))
      End With

      Return mappings
   End Function

#End Region

End Class
