' Carries one reminder record bound to VqsReminderDue through ReminderDueMapping: invitee address,
' survey id, due date, reminder day count and response id. The constructor calls InitObject, which
' installs a fresh mapping set, loads FieldValues from it and then resets each backing field.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base

<Serializable()> _
Public Class ReminderDue
   Inherits BusinessObject

#Region "Properties"

   Private msInviteeEmailAddr As String
   Public Property InviteeEmailAddr() As String
      Get
         Return msInviteeEmailAddr
      End Get
      Set(ByVal Value As String)
         msInviteeEmailAddr = Value
      End Set
   End Property

   Private miSurveyID As Integer
   Public Property SurveyID() As Integer
      Get
         Return miSurveyID
      End Get
      Set(ByVal Value As Integer)
         miSurveyID = Value
      End Set
   End Property

   Private mdDueDate As Date
   Public Property DueDate() As Date
      Get
         Return mdDueDate
      End Get
      Set(ByVal Value As Date)
         mdDueDate = Value
      End Set
   End Property

   Private miReminderDays As Integer
   Public Property ReminderDays() As Integer
      Get
         Return miReminderDays
      End Get
      Set(ByVal Value As Integer)
         miReminderDays = Value
      End Set
   End Property

   Private miSurveyResponseID As Integer
   Public Property SurveyResponseID() As Integer
      Get
         Return miSurveyResponseID
      End Get
      Set(ByVal Value As Integer)
         miSurveyResponseID = Value
      End Set
   End Property

#End Region

#Region " Construction "


   Public Sub New()

      InitObject()

   End Sub

#End Region

#Region " InitObject "

   Protected Overrides Sub InitObject()

      ' FieldValues.Load is handed the mappings just assigned, so these two lines must stay in
      ' this order.
      FieldMappings = ReminderDueMapping.GetMappings()
      FieldValues.Load(FieldMappings)

      'Objects members
      msInviteeEmailAddr = ""
      ' Nothing assigned to an Integer gives 0, and assigned to a Date gives the default value
      ' 1/1/0001 00:00, so these lines reset to the same values as the explicit 0 used by the
      ' other business objects.
      miSurveyID = Nothing
      mdDueDate = Nothing
      miReminderDays = Nothing
      miSurveyResponseID = Nothing

   End Sub

#End Region

#Region " Verify "

   Public Overrides Sub Verify()
   End Sub

#End Region


End Class
