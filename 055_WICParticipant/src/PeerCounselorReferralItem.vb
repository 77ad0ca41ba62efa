' Holds one referral record as a serializable business object and checks it for completeness.
' InitObject loads the field mappings and resets every backing field to an empty string or
' Date.MinValue, and Verify treats those values as unset. Verify rebuilds BrokenRules on each
' call, adding informational rules for an empty StateWicId, an unset ReferralDate or one older
' than the day limit, and turns any exception into a rule of its own.
Option Explicit On
Option Strict On

Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Imports WIC.Common

''' <summary>
''' One referral line. PeerCounselorReferralItems.Contains treats StateWicId, ReferralDate and
''' RefDictExternalID together as its identity.
''' </summary>
<Serializable()> _
Public Class PeerCounselorReferralItem
	Inherits BusinessObject

	Public Sub New()

	End Sub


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

	Private mRefDictExternalID As String
	Public Property RefDictExternalID() As String
		Get
			Return mRefDictExternalID
		End Get
		Set(ByVal Value As String)
			mRefDictExternalID = Value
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


	Private mCreateDate As Date
	Public Property CreateDate() As Date
		Get
			Return mCreateDate
		End Get
		Set(ByVal Value As Date)
			mCreateDate = Value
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


	Private mModifyDate As Date
	Public Property ModifyDate() As Date
		Get
			Return mModifyDate
		End Get
		Set(ByVal Value As Date)
			mModifyDate = Value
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

	Protected Overrides Sub InitObject()

		Me.FieldMappings = Mapping. _
		PeerCounselorReferralItemMapping.GetMappings

		FieldValues.Load(Me.FieldMappings)

		' Date.MinValue marks an unset date, and Verify compares ReferralDate against it to tell a
		' missing date from a stale one.
		mStateWicId = ""
		mReferralDate = Date.MinValue
		mRefDictExternalID = ""
		mCertStartDate = Date.MinValue
		mCreateDate = Date.MinValue
		mCreateUserId = ""
		mModifyDate = Date.MinValue
		mModifyUserId = ""

	End Sub

	''' <summary>
	''' A count of days, compared with the whole-day DateDiff between ReferralDate and today.
	''' </summary>
	Private Const MaxReferralDate As Integer = 365
	Public Overrides Sub Verify()
		' Clearing first stops repeated Verify calls from adding the same rule twice.
		Me.BrokenRules.Clear()
		' A new resource manager is made on each call to supply the rule messages by numeric key,
		' and it is dropped in Finally.
		Dim rm As WIC.Common.ResourceManager = New WIC.Common.ResourceManager
		Try

			' A Nothing StateWicId raises an exception here; the Catch records the exception
			' message as a broken rule.
			If Me.StateWicId.Length = 0 Then
				Me.BrokenRules.Add(Rule.LevelTypeEnum.Inf, rm.GetString(10001), _
				 "", "StateWicId")
			End If

			If ReferralDate = Date.MinValue Then
				' The message placeholder is filled with the label " Contact Date", leading space
				' included, while the rule points at the ReferralDate property.
				Me.BrokenRules.Add(Rule.LevelTypeEnum.Inf, rm.GetString(10032).Replace("{Control Label}", " Contact Date"), _
				  "", "ReferralDate")
			End If

			' Same 365-day inclusive limit as PeerCounselorReferral, but it reports resource
			' 10129. A referral 366 days before today breaks the rule.
			If ReferralDate <> Date.MinValue And DateDiff(DateInterval.Day, ReferralDate, Date.Today) > MaxReferralDate Then
				Me.BrokenRules.Add(Rule.LevelTypeEnum.Inf, rm.GetString(10129), _
				 "", "ReferralDate")
			End If

		Catch ex As Exception
			' Rules added before the exception stay in the list; this one has no property name, so
			' it is not tied to any field.
			Me.BrokenRules.Add(Rule.LevelTypeEnum.Inf, ex.Message, _
			 "", "")

		Finally
			rm = Nothing

		End Try
	End Sub

End Class
