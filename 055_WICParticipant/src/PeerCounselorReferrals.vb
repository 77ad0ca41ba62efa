' Typed collection of PeerCounselorReferral that stays ordered newest first when filled through
' AddItem.
Option Explicit On
Option Strict On

Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Imports DRALENIA.BPDS.DataAccess

<Serializable()> _
Public Class PeerCounselorReferrals
	Inherits BusinessObjectCollection


	Default Public Shadows Property Item(ByVal index As Integer) As PeerCounselorReferral
		Get
			Return CType(MyBase.Item(index), PeerCounselorReferral)
		End Get
		Set(ByVal Value As PeerCounselorReferral)
			MyBase.Item(index) = Value
		End Set
	End Property

	''' <summary>
	''' Re-sorts the whole list after every add, so index 0 holds the latest ReferralDate.
	''' </summary>
	Public Sub AddItem(ByVal peerCounselorReferral As PeerCounselorReferral)
		Me.Add(peerCounselorReferral)
		Me.Sort("ReferralDate", SortDirection.Descending)
	End Sub

End Class
