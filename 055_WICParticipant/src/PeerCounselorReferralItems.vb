' Typed collection of PeerCounselorReferralItem, with a lookup for an existing item by WIC id,
' referral date and external id. PeerCounselorReferralListItems is a Hashtable subclass with no
' members of its own.
Option Explicit On
Option Strict On

Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Imports DRALENIA.BPDS.DataAccess


<Serializable()> _
Public Class PeerCounselorReferralItems
	Inherits BusinessObjectCollection

	Default Public Shadows Property Item(ByVal index As Integer) As PeerCounselorReferralItem
		Get
			Return CType(MyBase.Item(index), PeerCounselorReferralItem)
		End Get
		Set(ByVal Value As PeerCounselorReferralItem)
			MyBase.Item(index) = Value
		End Set
	End Property

	''' <summary>
	''' Returns True at the first item equal on all three values, and False on no match or an empty
	''' collection. ReferralDate must match including its time part.
	''' </summary>
	Public Function Contains(ByVal stateWicId As String,
	                         ByVal referralDate As Date,
	                         ByVal refDictExternalID As String) As Boolean

		Dim retVal As Boolean = False

		For Each peerCounselorReferralItem As PeerCounselorReferralItem In Me
			If peerCounselorReferralItem.StateWicId = stateWicId And _
			  peerCounselorReferralItem.ReferralDate = referralDate And _
			  peerCounselorReferralItem.RefDictExternalID = refDictExternalID Then
				retVal = True
				Exit For
			End If
		Next

		Return retVal

	End Function

End Class

<Serializable()> _
Public Class PeerCounselorReferralListItems
	Inherits Hashtable
End Class
