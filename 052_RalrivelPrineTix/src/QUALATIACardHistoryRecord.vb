' Holds one card history entry as five plain string properties. None of them has an XmlElement
' attribute, so XmlSerializer names each child element after the property itself, such as
' CARD_PRI_ALT. The HISTORY_ENTRY root name applies only when a record is serialized on its own;
' inside a reply list, the element name comes from the list property.
Imports System.Xml.Serialization

<Serializable()> _
<XmlRoot(ElementName:="HISTORY_ENTRY", Namespace:="http://jpmc.com/cnws/schemas")> _
Public Class QUALATIACardHistoryRecord

  Private mCardNumber As String
  Private mCardStatus As String
  Private mActionDate As String
  Private mActionCode As String
	Private mPrimary As String

	Public Property CARD_NUMBER() As String
		Get
			Return mCardNumber
		End Get
		Set(ByVal value As String)
			mCardNumber = value
		End Set
	End Property

	Public Property CARD_STATUS() As String
		Get
			Return mCardStatus
		End Get
		Set(ByVal value As String)
			mCardStatus = value
		End Set
	End Property

	Public Property ACTION_DATE() As String
		Get
			Return mActionDate
		End Get
		Set(ByVal value As String)
			mActionDate = value
		End Set
	End Property

	Public Property ACTION_CODE() As String
		Get
			Return mActionCode
		End Get
		Set(ByVal value As String)
			mActionCode = value
		End Set
	End Property

	Public Property CARD_PRI_ALT() As String
		Get
			Return mPrimary
		End Get
		Set(ByVal value As String)
			mPrimary = value
		End Set
	End Property

	Public Sub New(ByVal CardNumber As String, CardStatus As String, ActionDate As String, ActionCode As String, Primary As String)

		CARD_NUMBER = CardNumber
		CARD_STATUS = CardStatus
		ACTION_DATE = ActionDate
		ACTION_CODE = ActionCode
		CARD_PRI_ALT = Primary

	End Sub

	''' <summary>
	''' XmlSerializer needs this public parameterless constructor to create records while reading a
	''' reply, and then fills the properties from the child elements.
	''' </summary>
	Public Sub New()

	End Sub

End Class
