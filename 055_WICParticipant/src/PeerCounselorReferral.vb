' Models one peer counselor referral for a participant: WIC id, referral date, certification start
' and audit fields, plus a collection of referral items. The constructor builds the item
' collection first and then calls InitObject. InitObject loads the field mappings and resets the
' scalar fields to "" or Date.MinValue without touching the items.
Option Explicit On
Option Strict On

Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Imports WIC.Common

<Serializable()> _
Public Class PeerCounselorReferral
	Inherits BusinessObject

	Private mStateWicId As String
	Public Property StateWicId() As String
		Get
			Return mStateWicId
		End Get
		Set(ByVal Value As String)
			mStateWicId = Value
		End Set
	End Property

	Private mReferralDate As Date
	Public Property ReferralDate() As Date
		Get
			Return mReferralDate
		End Get
		Set(ByVal Value As Date)
			mReferralDate = Value
		End Set
	End Property

	Private mCertStartDate As Date
	Public Property CertStartDate() As Date
		Get
			Return mCertStartDate
		End Get
		Set(ByVal Value As Date)
			mCertStartDate = Value
		End Set
	End Property

	Private mCreateUserId As String
	Public Property CreateUserId() As String
		Get
			Return mCreateUserId
		End Get
		Set(ByVal Value As String)
			mCreateUserId = Value
		End Set
	End Property

	Private mCreateDate As Date
	Public Property CreateDate() As Date
		Get
			Return mCreateDate
		End Get
		Set(ByVal Value As Date)
			mCreateDate = Value
		End Set
	End Property


	Private mModifyUserId As String
	Public Property ModifyUserId() As String
		Get
			Return mModifyUserId
		End Get
		Set(ByVal Value As String)
			mModifyUserId = Value
		End Set
	End Property

	Private mModifyDate As Date
	Public Property ModifyDate() As Date
		Get
			Return mModifyDate
		End Get
		Set(ByVal Value As Date)
			mModifyDate = Value
		End Set
	End Property

	Private mPeerCounselorReferralItems As PeerCounselorReferralItems
	Public Property PeerCounselorReferralItems() As PeerCounselorReferralItems
		Get
			Return mPeerCounselorReferralItems
		End Get
		Set(ByVal Value As PeerCounselorReferralItems)
			mPeerCounselorReferralItems = Value
		End Set
	End Property

	Public Sub New()
		' Because the items are created here, PeerCounselorReferralItems is never Nothing after
		' construction unless a caller sets it so.
		mPeerCounselorReferralItems = New PeerCounselorReferralItems()
		InitObject()
	End Sub

	Protected Overrides Sub InitObject()
		Me.FieldMappings = Mapping.PeerCounselorReferralMapping. _
		GetMappings

		FieldValues.Load(Me.FieldMappings)

		mStateWicId = ""
		mReferralDate = Date.MinValue
		mCertStartDate = Date.MinValue
		mCreateUserId = ""
		mCreateDate = Date.MinValue
		mModifyUserId = ""
		mModifyDate = Date.MinValue

	End Sub

	''' <summary>
	''' The age limit for ReferralDate, in days, measured by DateDiff with DateInterval.Day against
	''' today.
	''' </summary>
	Private Const MaxReferralDate As Integer = 365
	Public Overrides Sub Verify()
		' Clearing first means each call reports only the problems present now, not ones left from
		' an earlier call.
		Me.BrokenRules.Clear()
		Dim rm As WIC.Common.ResourceManager = New WIC.Common.ResourceManager
		Try

			If Me.StateWicId.Length = 0 Then
				Me.BrokenRules.Add(Rule.LevelTypeEnum.Inf, rm.GetString(10001), _
				 "", "StateWicId")
			End If

			If ReferralDate = Date.MinValue Then
				Me.BrokenRules.Add(Rule.LevelTypeEnum.Inf, rm.GetString(10032).Replace("{Control Label}", " Contact Date"), _
				  "", "ReferralDate")
			End If

			' A referral exactly 365 days before today passes, since 365 is not greater than 365;
			' one 366 days before fails. A future date gives a negative difference and passes.
			If ReferralDate <> Date.MinValue And DateDiff(DateInterval.Day, ReferralDate, Date.Today) > MaxReferralDate Then
				Me.BrokenRules.Add(Rule.LevelTypeEnum.Inf, rm.GetString(10089), _
				 "", "ReferralDate")
			End If

		Catch ex As Exception
			' Any exception in the checks above ends them early and is recorded as one rule with
			' an empty property name.
			Me.BrokenRules.Add(Rule.LevelTypeEnum.Inf, ex.Message, _
			 "", "")

		Finally
			rm = Nothing

		End Try
	End Sub
End Class
