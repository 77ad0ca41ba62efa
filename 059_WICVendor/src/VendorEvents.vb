''' <summary>
''' The VendorEvents class holds a collection of VendorEvent objects.
''' </summary>
Public Class VendorEvents : Inherits DRALENIA.BPDS.BusinessObjectCollection : Implements ICopyable

	Default Public Shadows Property Item(ByVal index As Integer) As VendorEvent
		Get
			Return DirectCast(MyBase.Item(index), VendorEvent)
		End Get
		Set(ByVal Value As VendorEvent)
			MyBase.Item(index) = Value
		End Set
	End Property

  ''' <summary>
  ''' Copies by writing this collection to an XML string with the Translator and reading that string
  ''' into a new VendorEvents; any failure is rethrown.
  ''' </summary>
  Public Function Copy() As Object Implements ICopyable.Copy

		Dim hUtil As New DRALENIA.BPDS.DataAccess.Translator
		Dim hNewObject As New VendorEvents
		Try
			Dim hXML As String = String.Empty

			hUtil.toXML(DirectCast(Me, DRALENIA.BPDS.BusinessObjectCollection), hXML)

			hUtil.fromXML(hXML, CObj(hNewObject))
		Catch hEx As Exception
			Throw hEx
		Finally
			hUtil = Nothing
		End Try

		Return hNewObject
  End Function

	''' <summary>
	''' Sums GetTypeCount over every item; an empty collection returns 0.
	''' </summary>
	Public Function GetCount(ByVal TypeID As Integer) As Integer
		Dim hTypeCount As Integer = 0

		If Me.Count > 0 Then
			For i As Integer = 0 To Me.Count - 1
				hTypeCount = hTypeCount + GetTypeCount(DirectCast(MyBase.Item(i), Occurence), TypeID)
			Next
		End If

		Return hTypeCount
	End Function

	''' <summary>
	''' Counts the occurrence itself if its Type equals TypeID, then recurses into each follow-up
	''' activity, so nested follow-ups count too: an event of type 5 with follow-ups of types 5 and
	''' 3 gives 2 for TypeID 5.
	''' </summary>
	Private Function GetTypeCount(ByVal VendorEvent As Occurence, ByVal TypeID As Integer) As Integer

		Dim hCount As Integer = 0
		Dim hFollowupActivity As FollowupActivity

		If VendorEvent.Type = TypeID Then hCount += 1

		If VendorEvent.FollowupActivities IsNot Nothing Then

			For Each hFollowupActivity In VendorEvent.FollowupActivities

				hCount += GetTypeCount(hFollowupActivity, TypeID)

			Next
		End If

		Return hCount
	End Function
End Class
