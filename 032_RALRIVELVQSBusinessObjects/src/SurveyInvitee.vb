' Invitee record bound to VQSSURVEYINVITEE through SurveyInviteeMapping. It links a survey id to
' an invitee's address, name, reminder setting, due date and reminder day count. The constructor's
' InitObject installs a fresh mapping set, loads FieldValues from it, then resets the fields to 0,
' to empty strings or to the default Date. SurveyInviteeId stays at 0; the mapping names an
' insert-time sequence generator for it.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
<Serializable()> _
Public Class SurveyInvitee

   Inherits BusinessObject

#Region " Properties "

   Private mSurveyInviteeId As Integer
   Private mSurveyId As Integer
   Private mInviteeEmailAddr As String
   Private mInviteeName As String
   ''' <summary>
   ''' Kept as a string; the mapping limits SENDREMINDER to 3 characters.
   ''' </summary>
   Private mSendReminder As String
   ''' <summary>
   ''' A string of at most 12 characters in the mapping, separate from the integer SurveyInviteeId.
   ''' </summary>
   Private mInviteeId As String
   Private mDueDate As Date
   ''' <summary>
   ''' The only mapped field that also passes FieldTypeEnum.Number.
   ''' </summary>
   Private mReminderDays As Integer

   Public Property SurveyInviteeId() As Integer
      Get
         Return mSurveyInviteeId
      End Get
      Set(ByVal Value As Integer)
         mSurveyInviteeId = Value
      End Set
   End Property

   Public Property SurveyId() As Integer
      Get
         Return mSurveyId
      End Get
      Set(ByVal Value As Integer)
         mSurveyId = Value
      End Set
   End Property

   Public Property InviteeEmailAddr() As String
      Get
         Return mInviteeEmailAddr
      End Get
      Set(ByVal Value As String)
         mInviteeEmailAddr = Value
      End Set
   End Property

   Public Property InviteeName() As String
      Get
         Return mInviteeName
      End Get
      Set(ByVal Value As String)
         mInviteeName = Value
      End Set
   End Property

   Public Property SendReminder() As String
      Get
         Return mSendReminder
      End Get
      Set(ByVal Value As String)
         mSendReminder = Value
      End Set
   End Property

   Public Property InviteeId() As String
      Get
         Return mInviteeId
      End Get
      Set(ByVal Value As String)
         mInviteeId = Value
      End Set
   End Property

   Public Property DueDate() As Date
      Get
         Return mDueDate
      End Get
      Set(ByVal Value As Date)
         mDueDate = Value
      End Set
   End Property

   Public Property ReminderDays() As Integer
      Get
         Return mReminderDays
      End Get
      Set(ByVal Value As Integer)
         mReminderDays = Value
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
      ' The mapping assignment must come before FieldValues.Load, which is given it.
      FieldMappings = SurveyInviteeMapping.GetMappings()
      FieldValues.Load(FieldMappings)
   mSurveyInviteeId = 0
   mSurveyId = 0
   mInviteeEmailAddr = ""
   mInviteeName = ""
   mSendReminder = ""
   mInviteeId = ""
   ' Nothing yields the default Date value, 1/1/0001.
   mDueDate = Nothing
   mReminderDays = 0

   End Sub

#End Region

#Region " Verify "

   Public Overrides Sub Verify()
   End Sub

#End Region

End Class
