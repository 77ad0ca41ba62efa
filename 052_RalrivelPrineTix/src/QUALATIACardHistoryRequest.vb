' Describes the XML body of a card history query and offers SetMsgData to fill it in one call,
' after which XmlSerializer writes the element values as they stand.
Imports System.Xml.Serialization

''' <summary>
''' The message header fields come from QualatiaRequestBase, and this class adds only the card history
''' query fields.
''' </summary>
<Serializable()> _
<XmlRoot(ElementName:="CARD_HISTORY_REQUEST", Namespace:="http://jpmc.com/cnws/schemas")> _
Public Class QUALATIACardHistoryRequest : inherits QualatiaRequestBase

	Private mRowInfo As QUALATIARowInfo
	Private mRECIPIENT_NUMBER As String = String.Empty
  Private mPrimary As String = String.Empty
  ''' <summary>
  ''' The date fields start as Nothing, so XmlSerializer omits START_DATE and END_DATE until
  ''' SetMsgData or the properties assign them.
  ''' </summary>
  Private mStartDate As String
  Private mEndDate As String

  <XmlElement(ElementName:="ROW_INFO")> _
  Public Property ROW_INFO() As QUALATIARowInfo
    Get
      Return mRowInfo
    End Get
    Set(ByVal value As QUALATIARowInfo)
      mRowInfo = value
    End Set
  End Property

  <XmlElement(ElementName:="RECIPIENT_NUMBER")> _
  Public Property RECIPIENT_NUMBER() As String
    Get
      Return mRECIPIENT_NUMBER
    End Get
    Set(ByVal value As String)
      mRECIPIENT_NUMBER = value
    End Set
  End Property

  <XmlElement(ElementName:="PRI_ALT_IND")> _
  Public Property PRI_ALT_IND() As String
    Get
      Return mPrimary
    End Get
    Set(ByVal value As String)
      mPrimary = value
    End Set
  End Property

  <XmlElement(ElementName:="START_DATE")> _
  Public Property START_DATE() As String
    Get
      Return mStartDate
    End Get
    Set(ByVal value As String)
      mStartDate = value
    End Set
  End Property

  <XmlElement(ElementName:="END_DATE")> _
  Public Property END_DATE() As String
    Get
      Return mEndDate
    End Get
    Set(ByVal value As String)
      mEndDate = value
    End Set
  End Property

  Public Sub SetMsgData(RowInfo As QUALATIARowInfo, recipientNumber As String, primary As String, startdate As DateTime, enddate As Datetime)

    ROW_INFO = RowInfo
    RECIPIENT_NUMBER = recipientNumber
    PRI_ALT_IND = primary
    ' Dates are sent as eight-digit yyyyMMdd text with no separators or time part. This is the
    ' same form that the reply's date setters turn into yyyy/MM/dd before validating.
    START_DATE = startdate.ToString("yyyyMMdd")
    END_DATE = enddate.ToString("yyyyMMdd")

  End Sub

  Public Sub New()

  End Sub

End Class
