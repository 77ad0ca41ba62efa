' A TreeNode that carries three extra values next to its text: a selected event id, a selected
' follow-up activity id and a sanction point count. Each is a plain get/set property over a
' private field, with no validation.
Imports System.Windows.Forms
Public Class MultiValueTreeNode
	Inherits TreeNode
	Private mSelectedEventId As String
	Private mSelectedFollowupActivityId As String
	Private mSanctionPoints As Integer

	Public Property SelectedEventId() As String
		Get
			Return mSelectedEventId
		End Get
		Set(ByVal Value As String)
			mSelectedEventId = Value
		End Set
	End Property

	Public Property SelectedFollowupActivityId() As String
		Get
			Return mSelectedFollowupActivityId
		End Get
		Set(ByVal Value As String)
			mSelectedFollowupActivityId = Value
		End Set
	End Property

	Public Property SanctionPoints() As Integer
		Get
			Return mSanctionPoints
		End Get
		Set(ByVal Value As Integer)
			mSanctionPoints = Value
		End Set
	End Property
End Class
