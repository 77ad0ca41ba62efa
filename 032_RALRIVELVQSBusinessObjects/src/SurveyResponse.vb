' Response record bound to VQSSURVEYRESPONSE through SurveyResponseMapping. It holds the survey
' id, the invitee address, a status, and the start and completion times. InitObject, run by the
' constructor, installs a fresh mapping set, loads FieldValues from it and zeroes or blanks each
' field; Nothing gives the default Date for both times.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base

<Serializable()> _
Public Class SurveyResponse

Inherits BusinessObject

#Region " Properties "

Private mSurveyResponseId As Integer
Private mSurveyId As Integer
Private mInviteeEmailAddr As String
''' <summary>
''' Mapped as a one-character column.
''' </summary>
Private mStatus As String
''' <summary>
''' Maps to STARTEDDTTM; DttmCompleted likewise maps to COMPLETEDDTTM.
''' </summary>
Private mDttmStarted As Date
Private mDttmCompleted As Date

Public Property SurveyResponseId() As Integer
	Get
		Return mSurveyResponseId
	End Get
	Set(ByVal Value As Integer)
		mSurveyResponseId = Value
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

Public Property Status() As String
	Get
		Return mStatus
	End Get
	Set(ByVal Value As String)
		mStatus = Value
	End Set
End Property

Public Property DttmStarted() As Date
	Get
		Return mDttmStarted
	End Get
	Set(ByVal Value As Date)
		mDttmStarted = Value
	End Set
End Property

Public Property DttmCompleted() As Date
	Get
		Return mDttmCompleted
	End Get
	Set(ByVal Value As Date)
		mDttmCompleted = Value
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

	' FieldValues.Load takes the mappings assigned just above, so this order is required.
	FieldMappings = SurveyResponseMapping.GetMappings()
	FieldValues.Load(FieldMappings)
     mSurveyResponseId = 0
     mSurveyId = 0
     mInviteeEmailAddr = ""
     mStatus = ""
     mDttmStarted = Nothing
     mDttmCompleted = Nothing

End Sub

#End Region

#Region " Verify "

Public Overrides Sub Verify()
End Sub

#End Region

End Class
